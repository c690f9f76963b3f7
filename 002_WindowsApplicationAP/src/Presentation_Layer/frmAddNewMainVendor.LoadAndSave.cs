/*
 * Loads a vendor record into the entry form's controls and writes the form's contents back through
 * apc, along with binding the lookup combo boxes and grid cell styles. The Init methods fill the
 * shared lists coas and depts and bind them to combos. Those lists must be loaded before
 * FillDebitAndCreditGrids or InitCmbDescriptions run, since both search or sort them. On load,
 * UpdateMainVendorEntryForm fills the text boxes and splits the vendor's detail lines into the
 * debit and credit grids. On save, SaveVendorInfo stores the address, then the vendor, then the
 * grid lines, and each later step reads the id left on the object by the earlier one.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1RibbonForm
    {
        /// <summary>
        /// Fills the form for the vendor whose id is in idVendorCurrent; if no vendor comes back,
        /// every control keeps its current contents.
        /// </summary>
        private void UpdateMainVendorEntryForm()
        {
           
            // The same APGlobalVariables.flipFlop value is passed to StringEncrypt in
            // SaveVendorInfo, so the two calls must keep using one value for a saved federal ID to
            // round-trip.
            WELSANOR.MainSecurityManager mainSecurityManager = new WELSANOR.MainSecurityManager();

            // update
            MainVendor mainVendor = apc.populateMainVendors(idVendorCurrent);

            if (mainVendor != null)
            {
                txtVendorID.Text = mainVendor.vendorID;
                // The vendor ID is locked while an existing record is shown, so it cannot be
                // changed from this form.
                txtVendorID.Enabled = false;
                txtVendorName.Text = mainVendor.vendorName;
                txtFederalID.Text = mainSecurityManager.StringDecrypt(mainVendor.federalId, APGlobalVariables.flipFlop);

                MainAddressInfo mainAddressInfo = apc.populateMainAddressInfo(mainVendor.idAddressInfo);
                
                // A missing address record leaves the address, zip and phone controls untouched
                // rather than blanking them.
                if (mainAddressInfo != null )
                {
                    txtAddressLine1.Text = mainAddressInfo.address1;
                    txtAddressLine2.Text = mainAddressInfo.address2;
                    txtCity.Text =         mainAddressInfo.city;
                    cmbStates.Text =       mainAddressInfo.state;
                    maskedZipCode.Text =   mainAddressInfo.zip;
                    maskedPhoneNumber.Text = mainAddressInfo.phone;
                }

                cmb1099.Text = mainVendor.type1099;
                cmbBoxNumber.Text = mainVendor.boxNumber1099;
                txtReferenceNumber.Text = mainVendor.accountNumber;
                txtComments.Text = mainVendor.comments;
                // Numeric fields are shown with plain ToString, so SaveVendorInfo can read them
                // back with int.Parse and float.Parse.
                txtDaysDiscount.Text = mainVendor.numberOfDaysForDiscount.ToString();
                txtDiscountPercentage.Text = mainVendor.discountPercentage.ToString();
                txtPaymentTerms.Text = mainVendor.paymentTerms.ToString();
                List<MainVendorDetails> listVendorDetails = apc.populateMainVendorDetails(mainVendor.id);
                FillDebitAndCreditGrids(listVendorDetails);
            }
        }

        /// <summary>
        /// Runs two passes over the same list, first the lines with credit false into grdDebit and
        /// then those with credit true into grdCredit, so each grid keeps the list's order. A line
        /// whose chartOfAccountsId is not in coas is skipped and uses no row. Requires coas and
        /// depts to be loaded already.
        /// </summary>
        private void FillDebitAndCreditGrids(List<MainVendorDetails> vendorDetails)
        {
            ChartOfAccounts coa = null;
            MainDepartments dept = null;

            // Data rows start at 1, and row 1 is written without adding a row, so the grid must
            // already hold it. Each later line adds one row. For three matching lines, rows 1, 2
            // and 3 are filled and two rows are added.
            int rowDebit = 1;
            foreach (MainVendorDetails vendorDetail in vendorDetails)
            {
                if (vendorDetail.credit == false)
                {
                    coa = coas.Find(delegate(ChartOfAccounts c) { return c.id == vendorDetail.chartOfAccountsId; });
                    
                    if(coa != null)
                    {
                        if (rowDebit > 1) grdDebit.Rows.Add();

                        grdDebit[rowDebit, "Account"] = coa.accountNumber.ToString();
                        grdDebit[rowDebit, "Descriptions"] = coa.accountName.ToString();
                        // "0,0.00" groups thousands and forces two digits before the point: 1234.5
                        // becomes "1,234.50" and 5 becomes "05.00". decimal.Parse in
                        // GetDataFromGrid accepts both forms.
                        grdDebit[rowDebit, "Amount"] = vendorDetail.amount.ToString("0,0.00");

                        // When no department matches, the Department and DepartmentId cells stay
                        // empty, and GetDataFromGrid then leaves departmentID at its default.
                        if (depts.Count != 0)
                        {
                            dept = depts.Find(delegate(MainDepartments d) { return  d.id == vendorDetail.departmentID; });

                            if(dept != null)
                            {
                                grdDebit[rowDebit, "Department"] = dept.departmentID.ToString();
                                grdDebit[rowDebit, "DepartmentId"] = vendorDetail.departmentID.ToString();
                            }
                        }

                        grdDebit[rowDebit, "CoaId"] = vendorDetail.chartOfAccountsId.ToString();
                        // Unlike the other cells, Id holds the raw value rather than a string.
                        grdDebit[rowDebit, "Id"] = vendorDetail.id;

                        rowDebit++;
                    }
                }
            }

            int rowCredit = 1;
            foreach (MainVendorDetails vendorDetail in vendorDetails)
            {
                // Same steps as the debit pass, with its own row counter, so credit rows also
                // begin at 1.
                if (vendorDetail.credit == true)
                {
                    coa = coas.Find(delegate(ChartOfAccounts c) { return c.id == vendorDetail.chartOfAccountsId; });
                    
                    if(coa != null)
                    {
                        if (rowCredit > 1) grdCredit.Rows.Add();

                        grdCredit[rowCredit, "Account"] = coa.accountNumber.ToString();
                        grdCredit[rowCredit, "Descriptions"] = coa.accountName.ToString();
                        // Credit amounts use the same pattern as debits, so GetDataFromGrid can
                        // parse them back.
                        grdCredit[rowCredit, "Amount"] = vendorDetail.amount.ToString("0,0.00");

                        if (depts.Count != 0)
                        {
                            dept = depts.Find(delegate(MainDepartments d) { return d.id == vendorDetail.departmentID; });

                            if(dept!=null)
                            {
                                grdCredit[rowCredit, "Department"] = dept.departmentID.ToString();
                                grdCredit[rowCredit, "DepartmentId"] = vendorDetail.departmentID.ToString();
                            }
                        }

                        grdCredit[rowCredit, "CoaId"] = vendorDetail.chartOfAccountsId.ToString();
                        grdCredit[rowCredit, "Id"] = vendorDetail.id;

                        rowCredit++;
                    }
                }
            }
        }

        private void InitData()
        {
            // Loads the GL setup and the full vendor list into form fields for use elsewhere in
            // the form.
            glSetup = apc.populateGLSetup();
            vendors = apc.populateMainVendors();
        }

        /// <summary>
        /// Prefills the vendor ID for a new vendor and moves focus to the name box, so typing
        /// starts there.
        /// </summary>
        private void InitMainVendor(string vendorID)
        {
            txtVendorID.Text = vendorID;
            txtVendorName.Focus();
            txtVendorName.Select();
        }

        private void InitCmbDescriptions()
        {
            // Builds a separate copy of coas sorted by account name. The Accounts combo keeps its
            // own order, and the Description combo lists the same accounts alphabetically.
            coasAcctName = new List<ChartOfAccounts>();
            coasAcctName = coas.OrderBy(x => x.accountName).ToList();

            cmbDescription.DataSource = coasAcctName;
            cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            cmbDescription.ValueMember = "id";
            cmbDescription.DisplayMember = "accountName";
            cmbDescription.ColumnHeaders = false;
            cmbDescription.ExtendRightColumn = true;

            // Finding the correct width of the content lines in this column.
            int col1 = GetDropDownWidthCol2(cmbDescription, "accountName");

            // Autofiting the first column of the combo to the size of its content
            cmbDescription.Splits[0].DisplayColumns["accountName"].Width = col1;
            // Only accountName is visible here, so the drop-down is exactly that column's width,
            // which already includes the scroll bar allowance from GetDropDownWidthCol2.
            cmbDescription.DropDownWidth = col1;
        }

        /// <summary>
        /// initializes the cmb department
        /// </summary>
        private void InitCmbDept()
        {
            // The same depts list is bound to cmbDept and searched by FillDebitAndCreditGrids, so
            // removing an entry here also hides it from grid loading.
            depts = apc.populateMainDepartments();
            depts = DeptSpecialCase(depts);
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            cmbDept.ValueMember = "id";
            // The combo shows the departmentID code but yields the numeric id. This matches the
            // grid, where Department holds the code and DepartmentId holds the id.
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Finding the correct width of the content lines in this column.
            int col1 = GetDropDownWidthCol1(cmbDept, "departmentID");
            int col2 = GetDropDownWidthCol2(cmbDept, "departmentName");

            // Autofiting the first column of the combo to the size of its content
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2;
            // Col1 has no scroll bar allowance and col2 has one, so the sum adds room for the bar
            // exactly once.
            cmbDept.DropDownWidth = col1 + col2;
        }

        /// <summary>
        /// Cheat at getting rid of the REC dept from list.  
        /// </summary>
        /// <param name="departments">dept list</param>
        /// <returns>list minus rec</returns>
        private List<MainDepartments> DeptSpecialCase(List<MainDepartments> departments)
        {
            // Only the first entry whose departmentID is "REC" is removed, and the list passed in
            // is changed in place and then returned.
            int index = departments.FindIndex(s => s.departmentID == "REC");
            if (index != -1) departments.RemoveAt(index);

            return departments;
        }

        private void InitCmbState()
        {
            // Binds an array copy of stateList, so later changes to stateList do not show in the
            // combo until this runs again.
            cmbStates.DataSource = stateList.ToArray();
        }

        private void InitCmb1099()
        {
            cmb1099.DataSource = list1099.ToArray();
        }


        /// <summary>
        /// Both grids share the same three combo instances as cell editors, so a change to a
        /// combo's data source or columns affects editing in both grids.
        /// </summary>
        private void SetCombosInGrid()
        {
            grdDebit.Cols["Account"].Editor = cmbAccounts;
            grdDebit.Cols["Descriptions"].Editor = cmbDescription;
            grdDebit.Cols["Department"].Editor = cmbDept;

            grdCredit.Cols["Account"].Editor = cmbAccounts;
            grdCredit.Cols["Descriptions"].Editor = cmbDescription;
            grdCredit.Cols["Department"].Editor = cmbDept;

        }

        private void InitCmbAccounts()
        {

            // Sets coas, which FillDebitAndCreditGrids, InitCmbDescriptions and GetDataFromGrid
            // all depend on, so this must run before them.
            coas = apc.populateChartOfAccounts();
            cmbAccounts.DataSource = coas;
            cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            cmbAccounts.ValueMember = "id";
            cmbAccounts.DisplayMember = "accountNumber";
            cmbAccounts.ColumnHeaders = false;
            cmbAccounts.ExtendRightColumn = true;


            // Finding the correct width of the content lines in this column.
            int col1 = GetDropDownWidthCol1(cmbAccounts,"accountNumber");
            int col2 = GetDropDownWidthCol2(cmbAccounts,"accountName");
            
            // Autofiting the first column of the combo to the size of its content
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = col1 ;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = col2;
            // Dropdown width is the sum of both measured columns. For example, 60 px of account
            // numbers and 200 px of names, with a 17 px scroll bar, gives 60 + 217 = 277.
            cmbAccounts.DropDownWidth = col1 + col2;
            
        }


        /// <summary>
        /// Measures every item's text in the named column with the combo's font and returns the
        /// widest, never less than 20 px. An empty list returns 20.
        /// </summary>
        public int GetDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string item = string.Empty;
            int maxWidth = 20;
            int itemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                item = cmb.GetItemText(i, colName );
                itemWidth = TextRenderer.MeasureText(item, cmb.Font).Width;
                if (itemWidth > maxWidth)
                {
                    maxWidth = itemWidth;
                }
            }
            return (maxWidth);
        }

         /// <summary>
         /// Same measurement as GetDropDownWidthCol1, plus the system's vertical scroll bar width,
         /// so the last visible column is not covered by the bar. An empty list returns 20 plus
         /// that width.
         /// </summary>
         public int GetDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string item = string.Empty;
            int maxWidth = 20;
            int itemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                item = cmb.GetItemText(i, colName);
                itemWidth = TextRenderer.MeasureText(item, cmb.Font).Width;
                if (itemWidth > maxWidth)
                {
                    maxWidth = itemWidth;
                }
            }
            // return max width plus the width of the vertical scroll bar:
            return (maxWidth + SystemInformation.VerticalScrollBarWidth);
        }


        /// <summary>
        /// Binds listBox1098 to the box number combo only when no 1099 type is chosen. Any other
        /// value leaves the box number data source as it was.
        /// </summary>
        private void GetBoxNumberForForm()
        {
            switch (cmb1099.Text)
            {
                case "":
                    {
                        cmbBoxNumber.DataSource = listBox1098.ToArray();
                        break;
                    }
                default:
                    {
                        break;
                    }
            }
        }

        /// <summary>
        /// gets info from the debit or credit grids and puts the data in a list to be saved to the db.
        /// </summary>
        /// <param name="grd">grid to get data from</param>
        /// <param name="idVendor">vendor id to assign to coa lines</param>
        /// <returns>list of data from the grid</returns>
        private List<MainVendorDetails> GetDataFromGrid(C1FlexGrid grd, long idVendor)
        {
            List<MainVendorDetails> notes = new List<MainVendorDetails>();
            MainVendorDetails n = null;
            string strAcctNum = string.Empty;

            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                n = new MainVendorDetails();
                if (grd[i, "CoaId"] != null)
                {
                    if (grd[i, "CoaId"].ToString() != "")
                        n.chartOfAccountsId = long.Parse(grd[i, "CoaId"].ToString());
                }

                if (grd[i, "Amount"] != null)
                {
                    if (grd[i, "Amount"].ToString() != "")
                    {
                        strAcctNum = grd[i, "Amount"].ToString();
                        // An amount in parentheses is turned negative. For "(1,234.56)",
                        // Split('(', ')') gives "", "1,234.56" and "", and element 1 becomes
                        // "-1,234.56", which parses to -1234.56.
                        if (strAcctNum.Contains("("))
                            strAcctNum = "-" + strAcctNum.Split('(', ')')[1];
                            
                        // A non-numeric amount makes decimal.Parse throw, which stops the whole
                        // save partway through.
                        n.amount = decimal.Parse(strAcctNum);
                    }
                }

                if (grd[i, "DepartmentId"] != null)
                {
                    if (grd[i, "DepartmentId"].ToString() != "")
                    {
                        n.departmentID = long.Parse(grd[i, "DepartmentId"].ToString());
                    }
                }

                n.vendorID = idVendor;
                // Each detail line gets today's date at midnight, taken when the grid is read.
                n.createDate = DateTime.Today;
                if (grd.Name == "grdDebit") n.credit = false;
                else if (grd.Name == "grdCredit") n.credit = true;

                if (n.chartOfAccountsId != 0 )
                    notes.Add(n);
            }
            return notes;
        }

        /// <summary>
        /// Saves in a fixed order: address, vendor, then debit and credit lines. The vendor's
        /// idAddressInfo and the lines' vendorID are read from the objects after each save call
        /// returns, so reordering these steps would link records with the default id.
        /// </summary>
        private void SaveVendorInfo()
        {

            WELSANOR.MainSecurityManager mainSecurityManager = new WELSANOR.MainSecurityManager();

            //save Vendor Info
            MainVendor mainVendor = new MainVendor();
            MainAddressInfo mainAddressInfo = new MainAddressInfo();

            mainVendor.vendorID = txtVendorID.Text;
            mainVendor.vendorName = txtVendorName.Text;
            // Must use the same flipFlop value as the StringDecrypt call in
            // UpdateMainVendorEntryForm.
            mainVendor.federalId = mainSecurityManager.StringEncrypt(txtFederalID.Text, APGlobalVariables.flipFlop);

            mainAddressInfo.address1 = txtAddressLine1.Text;
            mainAddressInfo.address2 = txtAddressLine2.Text;
            mainAddressInfo.city = txtCity.Text;
            mainAddressInfo.state = cmbStates.Text;
            mainAddressInfo.zip = maskedZipCode.Text;
            mainAddressInfo.phone = maskedPhoneNumber.Text;

            apc.SaveMainAddressInfo(mainAddressInfo);
            mainVendor.idAddressInfo = mainAddressInfo.id;

            // An empty 1099 type leaves type1099 at its default, while boxNumber1099 is assigned
            // even when it is empty.
            if (cmb1099.Text != string.Empty)
                mainVendor.type1099 = cmb1099.Text;

            mainVendor.boxNumber1099 = cmbBoxNumber.Text;

            // Empty numeric boxes keep the field defaults; text that is not a valid number makes
            // Parse throw after the address has already been saved.
            if (txtPaymentTerms.Text != string.Empty)
                mainVendor.paymentTerms = int.Parse(txtPaymentTerms.Text);

            if (txtDiscountPercentage.Text != string.Empty)
                mainVendor.discountPercentage =  float.Parse(txtDiscountPercentage.Text);

            if (txtDaysDiscount.Text != string.Empty)
                mainVendor.numberOfDaysForDiscount = int.Parse(txtDaysDiscount.Text);

            mainVendor.accountNumber = txtReferenceNumber.Text;
            mainVendor.comments = txtComments.Text;

            apc.SaveMainVendors(mainVendor);

            //Getting the data from the Debit grid
            List<MainVendorDetails> listDebit = GetDataFromGrid(grdDebit, mainVendor.id);

            //Getting the data from the Credit grid
            List<MainVendorDetails> listCredit = GetDataFromGrid(grdCredit, mainVendor.id);

            // Empty lists are skipped, so SaveMainVendorDetails is only called with at least one
            // line.
            if (listDebit.Count > 0)
                apc.SaveMainVendorDetails(listDebit);

            if (listCredit.Count > 0)
                apc.SaveMainVendorDetails(listCredit);

        }

        /// <summary>
        /// Registers the named ActiveRow and PassiveRow styles on both grids. This must run before
        /// any of the background methods below, which look the styles up by name.
        /// </summary>
        private void InitStyles()
        {
            SetStylesCellEnter(grdDebit);
            SetStylesCellLeave(grdDebit);
            SetStylesCellEnter(grdCredit);
            SetStylesCellLeave(grdCredit);

        }

        private void SetStylesCellEnter(C1FlexGrid grid)
        {
            // Despite the ActiveRow name, the style is applied per cell by the methods below.
            CellStyle cs1 = grid.Styles.Add("ActiveRow");
            cs1.BackColor = Color.BlanchedAlmond;
        }

        private void SetStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle cs2 = grid.Styles.Add("PassiveRow");
            cs2.BackColor = Color.White;
        }

        private void ActiveGridCellBackground(C1FlexGrid grid)
        {
            // Colours only the grid's current cell, using grid.Row and grid.Col at the time of the
            // call.
            grid.SetCellStyle(grid.Row, grid.Col, "ActiveRow");

        }

        /// <summary>
        /// Overload for a cell other than the current one, such as a cell being left or entered
        /// from an event that supplies its own coordinates.
        /// </summary>
        private void ActiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row,col, "ActiveRow");
        }

        private void PassiveGridCellBackground(C1FlexGrid grid)
        {
            // Puts the current cell back to the white PassiveRow style.
            grid.SetCellStyle(grid.Row, grid.Col, "PassiveRow");
        }
    }
}
