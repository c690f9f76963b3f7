/*
 * Sets up the department, vendor and journal C1Combo drop-downs and handles edits in the account,
 * description and department columns of the debit and credit C1FlexGrid grids. Each combo init
 * method loads its list through glc into a form field (depts, vendors, journals), hides
 * bookkeeping columns, binds it by id, and then sizes the drop-down with getDropDownWidthCol1 and
 * getDropDownWidthCol2. The column handlers look up the typed value in coas and fill Account #,
 * Description and idAccount on the current row. If nothing matches, they offer frmAddNewAccount,
 * reload through initCmbAccounts and look the value up again. The department handler then moves
 * selection to a new row, or to btnOk when the credit total equals the debit total.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1RibbonForm
    {
        #region initialize Comboboxes
        /// <summary>
        /// Loads departments, removes the "***PC" entry through deptSpecialCase, and binds by id
        /// while displaying departmentID with departmentName beside it.
        /// </summary>
        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Widths are measured only after DataSource is set, because both helpers walk the
            // bound rows. The drop-down width is the sum of the two so that neither column is
            // clipped.
            int w1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int w2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = w1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = w2;
            cmbDept.DropDownWidth = w1 + w2;
        }
        /// <summary>
        /// Binds vendors sorted by vendorID, showing the code with the vendor name beside it.
        /// </summary>
        private void initCmbVendorCode()
        {

            vendors = glc.populateMainVendors();
            // This reassigns the shared vendors field. Whichever of the two vendor init methods
            // runs last decides the order left in that field.
            vendors = vendors.OrderBy(vendor => vendor.vendorID).ToList();
            // With no vendors the method returns before binding, so the combo keeps whatever
            // DataSource and widths it already had.
            if (vendors.Count == 0) { return; }
            cmbVendorCode.DataSource = vendors;
            cmbVendorCode.BackColor = Color.White;
            cmbVendorCode.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorCode.ValueMember = "id";
            cmbVendorCode.DisplayMember = "vendorID";
            cmbVendorCode.ColumnHeaders = false;
            cmbVendorCode.ExtendRightColumn = true;
            int w1 = getDropDownWidthCol1(cmbVendorCode, "vendorID");
            int w2 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorCode.Splits[0].DisplayColumns["vendorID"].Width = w1;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Width = w2;
            cmbVendorCode.DropDownWidth = w1 + w2;
        }
        /// <summary>
        /// Uses the same vendor data as the code combo, but sorted by vendorName and showing only
        /// the name column. vendorID is hidden here as well.
        /// </summary>
        private void initCmbVendorName()
        {
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(vendor => vendor.vendorName).ToList();
            if (vendors.Count == 0) { return; }
            cmbVendorName.DataSource = vendors;
            cmbVendorName.BackColor = Color.White;
            cmbVendorName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["vendorID"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorName.ValueMember = "id";
            cmbVendorName.DisplayMember = "vendorName";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;
            int w2 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = w2;
            cmbVendorName.DropDownWidth = w2;
        }
        /// <summary>
        /// Unlike the vendor combos, this has no empty-list check, so an empty journal list is
        /// still bound. The width helpers then return their minimum values.
        /// </summary>
        private void initCmbJournal()
        {
            journals = glc.populateJournal();
            cmbJournal.DataSource = journals;
            cmbJournal.Splits[0].DisplayColumns["id"].Visible = false;
            cmbJournal.ValueMember = "id";
            cmbJournal.DisplayMember = "journalID";
            cmbJournal.ColumnHeaders = false;
            cmbJournal.ExtendRightColumn = true;
            int w1 = getDropDownWidthCol1(cmbJournal, "journalID");
            int w2 = getDropDownWidthCol2(cmbJournal, "journalName");
            cmbJournal.Splits[0].DisplayColumns["journalID"].Width = w1;
            cmbJournal.Splits[0].DisplayColumns["journalName"].Width = w2;
            cmbJournal.DropDownWidth = w1 + w2;
        }
        /// <summary>
        /// Measures the colName text of every row in the combo's font and returns the widest pixel
        /// width, never less than 20. For example, items measuring 35 and 48 px give 48, and an
        /// empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string itemText = string.Empty;
            int maxWidth = 20;
            int tmpWidth = 0;
            for (int l = 0; l < cmb.ListCount; l++)
            {
                itemText = Convert.ToString(cmb.GetItemText(l, colName));
                tmpWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (tmpWidth > maxWidth) maxWidth = tmpWidth;
            }
            return maxWidth;
        }
        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system vertical scroll bar width so
        /// the scroll bar does not cover the right-hand column. For example, a widest item of 120
        /// px with a 17 px scroll bar gives 137.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string itemText = string.Empty;
            int maxWidth = 20;
            int tmpWidth = 0;
            for (int l = 0; l < cmb.ListCount; l++)
            {
                itemText = Convert.ToString(cmb.GetItemText(l, colName));
                tmpWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (tmpWidth > maxWidth) maxWidth = tmpWidth;
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }
        #endregion
        #region Special Specified
        /// <summary>
        /// Removes only the first department whose departmentID is exactly "***PC". The list passed
        /// in is changed in place and returned; if no such entry exists, it is returned untouched.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(Item => Item.departmentID == "***PC");
            if (index == -1) { return departments; }
            else
            {
                departments.RemoveAt(index);
                return departments;
            }
        }
        #endregion
        #region DRY - Don't Repeat Yourself
        /// <summary>
        /// Validates the typed account number and resolves it against coas. On a match it fills the
        /// row and moves to Dept #. Otherwise it offers to create the account, or clears the cell.
        /// </summary>
        private void accountColHandler(C1FlexGrid grd, string acctNumber)
        {
            //confirm if properly converted
            float accountNumber = 0;
            // An empty cell is ignored, so leaving the account blank raises no prompt.
            if (acctNumber == string.Empty) { return; }
            // Account numbers are compared as floats, so text such as "1000.0" matches the account
            // 1000.
            bool isConverted = float.TryParse(acctNumber, out accountNumber);
            if (isConverted == false) //invalid account number is entered
            {
                MessageBox.Show("This account is not Validly Inputted \n\n Please Input a valid validly inputted account number", "#ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Reselects the Account # cell so the user can correct the entry in place.
                grd.Select(grd.Row, grd.Cols["Account #"].Index);
            }
            else
            {
                // Finds the first chart entry whose accountNumber exactly equals the parsed value.
                ChartOfAccountsTable row = coas.Find(x => x.accountNumber == accountNumber);
                if (row != null) //row exist
                {
                    grd[grd.Row, "Account #"] = row.accountNumber;
                    grd[grd.Row, "Description"] = row.accountName;
                    grd[grd.Row, "idAccount"] = row.id;
                    grd.Select(grd.Row, grd.Cols["Dept #"].Index);

                }
                else //row is new
                {
                    DialogResult result = MessageBox.Show(
                        "This account is not yet exist. \n" +
                        "Do you want to add?\n" + "Click Yes to add button\n" +
                        "or \n" + "Click No if you just mistakely input \n" + "a valid validly inputted account number",
                        "#ERROR", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    // This check runs after the Yes/No prompt, whatever the answer. It reads
                    // cmbAccounts.Text, which also prefills the new-account form. When the check
                    // fails, the method returns and leaves the cell as typed.
                    if (accountIdInRange(cmbAccounts.Text) == false) { return; }
                    // Comparing the string "Yes" is equivalent to checking for DialogResult.Yes.
                    if (result.ToString() == "Yes")
                    {
                        //add new row
                        frmAddNewAccount f = new frmAddNewAccount(0, "AddNewAccount", cmbAccounts.Text, string.Empty);
                        f.VisualStyle = VeltaTec.visualStyle;
                        DialogResult d = f.ShowDialog();
                        if (d == DialogResult.OK)
                        {
                            // Reloads the accounts so the newly saved one can be found. If the
                            // user saved a different number, r is null and the row is left
                            // unchanged.
                            initCmbAccounts();
                            ChartOfAccountsTable r = coas.Find(x => x.accountNumber == accountNumber);
                            if (r != null)
                            {
                                grd[grd.Row, "Account #"] = r.accountNumber;
                                grd[grd.Row, "Description"] = r.accountName;
                                grd[grd.Row, "idAccount"] = r.id;
                                grd.Select(grd.Row, grd.Cols["Dept #"].Index);
                            }
                        }
                        else
                        {
                            //reset grid to blank
                            grd[grd.Row, "Account #"] = string.Empty;
                            grd.Select(grd.Row, grd.Cols["Account #"].Index);
                        }
                    }
                    else
                    {
                        // Answering No clears the typed account and returns the user to that cell.
                        grd[grd.Row, "Account #"] = string.Empty;
                        grd.Select(grd.Row, grd.Cols["Account #"].Index);
                    }
                } //end row is new
            }//end else
        }//end accountColHandler method

        /// <summary>
        /// Accepts accountNumber values from gcoas[0].headerAccount up to gcoas[11].totalAccount,
        /// both inclusive. This requires at least twelve gcoas entries and text that parses as a
        /// float. For example, with bounds 1000 and 9999, "500" fails and "1000" passes.
        /// </summary>
        private bool accountIdInRange(string acctNumber)
        {
            if (float.Parse(acctNumber) < gcoas[0].headerAccount ||
                float.Parse(acctNumber) > gcoas[11].totalAccount)
            {
                //Account Out of Bounds 
                //Reasons:
                //outside accept bounds
                MessageBox.Show("Please input a Valid Account \n" +
                    "The Account must be Lower than or Equal to " + gcoas[0].headerAccount.ToString() + "\n" +
                    "And must be higher than or equal to " + gcoas[11].totalAccount.ToString().ToString(), "#Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            else //account is valid
                return true;
        }

        /// <summary>
        /// Resolves a typed description by exact, case-sensitive equality with accountName. On a
        /// match it fills the number and id on the row, then moves selection to Account #.
        /// </summary>
        private void descriptionColHandler(C1FlexGrid grd, string acctName)
        {
            if (acctName == string.Empty) { return; }
            ChartOfAccountsTable row = coas.Find(x => x.accountName == acctName);
            if (row != null) //account name was found
            {
                grd[grd.Row, "Description"] = row.accountName;
                grd[grd.Row, "Account #"] = row.accountNumber;
                grd[grd.Row, "idAccount"] = row.id;
                grd.Select(grd.Row, grd.Cols["Account #"].Index);
            }
            else //account name was not found
            {
                DialogResult result = MessageBox.Show(
                    "This account is not yet exist. \n" +
                    "Do you want to add?\n" + "Click Yes to add button\n" +
                    "or \n" + "Click No if you want to delete", "#ERROR", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result.ToString() == "Yes")
                {
                    //add new row
                    frmAddNewAccount f = new frmAddNewAccount(0, "AddNewAccount", string.Empty, cmbDescription.Text);
                    f.VisualStyle = VeltaTec.visualStyle;
                    DialogResult d = f.ShowDialog();
                    if (d == DialogResult.OK)
                    {
                        initCmbAccounts();
                        // After the reload, the lookup is retried by the typed description. If the
                        // saved name differs, nothing is filled.
                        ChartOfAccountsTable r = coas.Find(x => x.accountName == acctName);
                        if (r != null)
                        {
                            grd[grd.Row, "Account #"] = r.accountNumber; ;
                            grd[grd.Row, "Description"] = r.accountName;
                            grd[grd.Row, "idAccount"] = r.id;
                            grd.Select(grd.Row, grd.Cols["Account #"].Index);
                        }
                    }
                }
                else
                {
                    // On No, this clears cmbAccounts, not the grid cell, and jumps to the Amount
                    // column.
                    cmbAccounts.Text = string.Empty;
                    grd.Select(grd.Row, grd.Cols["Amount"].Index);
                }
            }
        }//end descriptionColHandler
        /// <summary>
        /// Reloads departments, writes Dept # and idDept when the typed department exists, and then
        /// moves on. An unknown department leaves the cells unwritten, but navigation is the same
        /// in both cases.
        /// </summary>
        private void deptColHandlerUsingMouse(C1FlexGrid grd, string department)
        {

            decimal totalCr;
            totalCr = new decimal();
            decimal debitTotal = 0;
            //get all departments from mainDepartments
            MainDepartmentsTable departmentRow;
            // Calling initCmbDept on each edit rebinds the combo and refreshes depts before the
            // lookup, so a department added meanwhile is found.
            initCmbDept();
            departmentRow = depts.Find(x => x.departmentID == department);
            if (departmentRow != null)
            {
                grd[grd.Row, "Dept #"] = departmentRow.departmentID;
                grd[grd.Row, "idDept"] = departmentRow.id;
                // The grid is identified by its Name. Any grid not named "grdCredit" is handled as
                // the debit grid.
                if (grd.Name.Equals("grdCredit")) //Credit Grid
                {
                    //get total credit grid amount
                    totalCr = addTotalAmount(grdCredit);
                    //compare it with the debit total amount
                    if (decimal.TryParse(txtDebitTotalAmount.Text, out debitTotal) && totalCr == debitTotal) //they are equal
                    {
                        // Reached only when txtDebitTotalAmount parses as a decimal and equals the
                        // credit total. For example, credit 150.00 against debit 150.00 sends
                        // focus to OK. Against 200.00, or against unparsable text, a new row is
                        // added instead.
                        btnOk.Focus();
                    }
                    else //not equal
                    {
                        //create new row and focus to it
                        EnsureSingleNewRowCredit();
                        // Selection moves to Account # on the row after the current one, where the
                        // next entry line begins.
                        grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                    }
                }
                else //debit grid
                {
                    // The debit grid never compares totals; it always moves on to the next row.
                    EnsureSingleNewRowDebit();
                    grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                }
            }
            else //new
            {
                if (grd.Name.Equals("grdCredit")) //Credit Grid
                {
                    //get total credit grid amount
                    totalCr = addTotalAmount(grdCredit);
                    //compare it with the debit total amount
                    if (decimal.TryParse(txtDebitTotalAmount.Text, out debitTotal) && totalCr == debitTotal) //they are equal
                    {
                        btnOk.Focus();
                    }
                    else //not equal
                    {
                        //create new row and focus to it
                        EnsureSingleNewRowCredit();
                        grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                    }
                }
                else //debit grid
                {
                    EnsureSingleNewRowDebit();
                    grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                }
            }
        }
        #endregion
    }
}
