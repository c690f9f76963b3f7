/*
 * Loads one vendor into the form through glc and writes the user's edits back. InitData caches the
 * GL setup and the vendor list. UpdateMainVendorEntryForm copies a vendor, its address and its
 * detail lines into text boxes and into the debit and credit grids. UpdateMainVendorInfo reads
 * those controls back, splits the grid lines into updates and inserts by id, and saves them. The
 * combo initializers fill the shared coas and depts lists that FillDebitAndCreditGrids searches,
 * so InitCmbAccounts and InitCmbDept have to run before any grid is filled, and
 * InitCmbDescriptions needs coas already loaded.
 */
#region Using directives

using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.Data.OleDb;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using WELSANOR;
using C1.Win.C1Input;

#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1RibbonForm
    {
        #region Initialize Data 
        /// <summary>
        /// InitData Populate to the arrays will be used for all comboboxes and lookups.
        /// </summary>
        private void InitData()
        {
            // Both results are kept in fields for later lookups; this step does not depend on
            // idVendorCurrent.
            this.glSetup = this.glc.populateGLSetup();
            this.vendors = this.glc.populateMainVendors();
        }
        /// <summary>
        /// UpdateMainVendorEntryForm Populates all data values 
        /// from #MainVendorTable , #MainAddressInfoTable and #MainVendorDetailsTable classes.
        /// </summary>

        private void UpdateMainVendorEntryForm()
        {
            MainSecurityManager sec = new MainSecurityManager();

            // Fetches the single vendor keyed by idVendorCurrent; when the lookup returns null,
            // the form is left exactly as it was.
            MainVendorTable vend = glc.populateMainVendors(this.idVendorCurrent);

            if (vend != null)
            {
                this.txtVendorID.Text = vend.vendorID;
                // The ID box is disabled once a stored vendor is shown, so the key text cannot be
                // edited through it.
                this.txtVendorID.Enabled = false;
                this.txtVendorName.Text = vend.vendorName;
                // The federal ID is held encrypted and is decrypted here with the same key that
                // UpdateMainVendorInfo uses to encrypt it on save.
                this.txtFederalID.Text = sec.StringDecrypt(vend.federalId, VeltaTec.flipFlop);

                MainAddressInfoTable add = glc.populateMainAddressInfo(vend.idAddressInfo);
                // If the address lookup returns null, the address controls keep whatever they held
                // before.
                if (add != null)
                {
                    this.txtAddressLine1.Text   = add.address1;
                    this.txtAddressLine2.Text   = add.address2;
                    this.txtCity.Text           = add.city;
                    this.cmbStates.Text         = add.state;
                    this.maskedZipCode.Text     = add.zip;
                    this.maskedPhoneNumber.Text = add.phone;
                }
                this.cmb1099.Text = vend.type1099;
                this.cmbBoxNumber.Text = vend.boxNumber1099;
                this.txtReferenceNumber.Text = vend.accountNumber;
                this.txtComments.Text = vend.comments;

                // These numbers are turned into text with ToString and parsed back with int.Parse
                // and float.Parse on save, so both directions use the current culture.
                this.txtDaysDiscount.Text = vend.numberOfDaysForDiscount.ToString();
                this.txtDiscountPercentage.Text = vend.discountPercentage.ToString();
                this.txtPaymentTerms.Text = vend.paymentTerms.ToString();

                // Detail lines are fetched by the vendor's numeric id, not by the vendorID text.
                List<MainVendorDetailsTable> details = glc.populateMainVendorDetails(vend.id);
                FillDebitAndCreditGrids(details);
            }
        }
        /// <summary>
        /// UpdateMainVendorInfo New information is filled up in the class and passed down
        /// </summary>

        private void UpdateMainVendorInfo()
        {
            MainSecurityManager sec = new MainSecurityManager();
            MainVendorTable vend = new MainVendorTable();
            MainAddressInfoTable add = new MainAddressInfoTable();
            // Starts from the stored record, so any field the form does not show keeps its saved
            // value.
            vend = glc.populateMainVendors(this.idVendorCurrent);
            vend.id = this.idVendorCurrent;
            vend.vendorID = this.txtVendorID.Text;
            vend.vendorName = this.txtVendorName.Text;

            // The federal ID is encrypted before it is stored, mirroring the decryption in
            // UpdateMainVendorEntryForm.
            vend.federalId = (sec.StringEncrypt(this.txtFederalID.Text, VeltaTec.flipFlop));
            vend.accountNumber = this.txtReferenceNumber.Text;
            vend.comments = this.txtComments.Text;

            // The existing address row is reloaded by idAddressInfo and overwritten field by
            // field, so the vendor keeps the same address key.
            add = glc.populateMainAddresInfo(vend.idAddressInfo);
            add.address1 = this.txtAddressLine1.Text;
            add.address2 = this.txtAddressLine2.Text;
            add.city = this.txtCity.Text;
            add.state = this.cmbStates.Text;
            add.zip = this.maskedZipCode.Text;
            add.phone = this.maskedPhoneNumber.Text;
            add.changedDate = DateTime.Today;

            // A blank box leaves the stored value unchanged rather than clearing it. Non-blank
            // numeric text that is not a valid number makes int.Parse or float.Parse throw before
            // anything is written.
            if (cmb1099.Text != string.Empty) vend.type1099 = this.cmb1099.Text;
            vend.boxNumber1099 = this.cmbBoxNumber.Text;

            //GET PAYMENT INFO
            if (txtPaymentTerms.Text != string.Empty) vend.paymentTerms = int.Parse(txtPaymentTerms.Text);
            if (txtDiscountPercentage.Text != string.Empty) vend.discountPercentage = float.Parse(txtDiscountPercentage.Text);
            if (txtDaysDiscount.Text != string.Empty) vend.numberOfDaysForDiscount = int.Parse(txtDaysDiscount.Text);
            vend.changeDate = DateTime.Today;

            // Both grids are read with vend.id, the key by which UpdateMainVendorEntryForm later
            // fetches these detail lines.
            List<MainVendorDetailsTable> debits = GetDataFromGrid(this.grdDebit, vend.id);
            List<MainVendorDetailsTable> credits = GetDataFromGrid(this.grdCredit, vend.id);

            // A line id of 0 marks a row with no stored detail, because loaded rows carry their
            // stored id in AMD_Hidden. So id 0 goes to save and any other id goes to update.
            var deditsToUpdate = debits.FindAll(v => v.id != 0);
            var deditsToAdd = debits.FindAll(v => v.id == 0);

            var creditsToUpdate = credits.FindAll(v => v.id != 0);
            var creditsToAdd = credits.FindAll(v => v.id == 0);

            // ADD STUFF IN ALL TABLES NOW
            glc.updateMainAddressInfo(add);
            // The address row is written before the vendor row, and the detail lines follow.
            glc.updateMainVendors(vend);

            // Each detail call runs only when its list is nonempty, so an empty grid causes no
            // call for that group.
            if (deditsToUpdate.Count > 0) 
            {
                glc.updateMainVendorDetails(deditsToUpdate);
            }
            if (deditsToAdd.Count > 0) 
            {
                glc.saveMainVendorDetails(deditsToAdd);
            }
            if (creditsToUpdate.Count > 0) 
            {
                glc.updateMainVendorDetails(creditsToUpdate);
            }
            if (creditsToAdd.Count > 0) 
            {
                glc.saveMainVendorDetails(creditsToAdd);
            }
            // update details  either from grid or from combo
            glc.updateMainVendorDetails(credits);
        }

        /// <summary>
        /// FillDebitAndCreditGrids Fills lefts for details in vendor.
        /// </summary>
        /// <param name="vendorDetails">Filled Vendor details passed into debit and credit grids</param>
        private void FillDebitAndCreditGrids(List<MainVendorDetailsTable> vendorDetails)
        {
            // temp and temp2 are reused by both loops and are always assigned before they are
            // read.
            ChartOfAccountsTable temp = null;
            MainDepartmentsTable temp2 = null;

            // j is the grid row being written. Row 1 is expected to exist already, so Rows.Add
            // runs only from the second matched detail on. Three debit details whose accounts are
            // all found fill rows 1 to 3 and add two rows.
            int j = 1;

            // fill debit grid
            foreach (var vendorDetail in vendorDetails)
            {
                // Details with credit false go to the debit grid and the second loop takes credit
                // true, so each detail lands in exactly one grid.
                if (vendorDetail.credit == false)
                {
                    temp = this.coas.Find(v => v.id == vendorDetail.chartOfAccountsId);
                    // A detail whose account id is not in coas is skipped without advancing j, so
                    // it leaves no gap in the grid.
                    if (temp != null)
                    {
                        if (j > 1) this.grdDebit.Rows.Add();  // Adds new row after each iteration of while
                        this.grdDebit[j, "AMH Code"] = temp.accountNumber.ToString();
                        this.grdDebit[j, "AMH Description"] = temp.accountName.ToString();
                        // The "F" format uses two decimals by default, so an amount of 1234.5
                        // shows as 1234.50.
                        this.grdDebit[j, "Amount"] = vendorDetail.amount.ToString("F");

                        if (depts.Count != 0)
                        {
                            // Dept ID shows the department's code text, and Dept ID_Hidden keeps
                            // the numeric key that was matched. When no department matches, both
                            // cells are left untouched.
                            temp2 = depts.Find(v => v.id == vendorDetail.departmentID);
                            if (temp2 != null)
                            {
                                this.grdDebit[j, "Dept ID"] = temp2.departmentID.ToString();
                                this.grdDebit[j, "Dept ID_Hidden"] = vendorDetail.departmentID.ToString();
                            }
                        }
                        this.grdDebit[j, "AMH Code_Hidden"] = vendorDetail.chartOfAccountsId.ToString();
                        // Keeps the stored detail id in the row so that a later save can tell
                        // existing lines (id not 0) from new ones.
                        this.grdDebit[j, "AMD_Hidden"] = vendorDetail.id; // to fill the #MainVendorDetailsTable
                        j++; // Takes to second iteration and gets combos
                    }
                }
            }

            // The row counter restarts for the credit grid, which is filled the same way from the
            // credit-side details.
            j = 1;
            // fill credit grid
            foreach (var vendorDetail in vendorDetails)
            {
                if (vendorDetail.credit == true)
                {
                    temp = this.coas.Find(v => v.id == vendorDetail.chartOfAccountsId);
                    if (temp != null)
                    {
                        if (j > 1) this.grdCredit.Rows.Add();  // Adds new row after each iteration of while
                        this.grdCredit[j, "AMH Code"] = temp.accountNumber.ToString();
                        this.grdCredit[j, "AMH Description"] = temp.accountName.ToString();
                        this.grdCredit[j, "Amount"] = vendorDetail.amount.ToString("F");

                        if (depts.Count != 0)
                        {
                            temp2 = depts.Find(v => v.id == vendorDetail.departmentID);
                            if (temp2 != null)
                            {
                                this.grdCredit[j, "Dept ID"] = temp2.departmentID.ToString();
                                this.grdCredit[j, "Dept ID_Hidden"] = vendorDetail.departmentID.ToString();
                            }
                        }
                        this.grdCredit[j, "AMH Code_Hidden"] = vendorDetail.chartOfAccountsId.ToString();
                        this.grdCredit[j, "AMD_Hidden"] = vendorDetail.id; // to fill the #MainVendorDetailsTable
                        j++; // Takes to second iteration and gets combos
                    }
                }
            }
        }

        /// <summary>
        /// InitMainVendor Sets the given vendor ID and moves the focus to the vendor name.
        /// </summary>
        /// <param name="vendorID">Vendor ID shown in the form</param>
        private void InitMainVendor(string vendorID)
        {
            // Unlike UpdateMainVendorEntryForm, this does not change txtVendorID.Enabled; it only
            // sets the text and puts the cursor in the name box.
            this.txtVendorID.Text = vendorID;
            this.txtVendorName.Focus();
            this.txtVendorName.Select();
        }

        #endregion
        
        #region Combos
        /// <summary>
        /// InitCmbDescriptions Most used combo. Filled from List data of COA
        /// sorted by account name.
        /// Grips into mapped flexgrid.
        /// </summary>
        private void InitCmbDescriptions()
        {
            // Reads coas, so InitCmbAccounts must have filled it first. OrderBy with ToList builds
            // a new list, so this sorting does not reorder coas or cmbAccounts.
            coasAcctName = new List<ChartOfAccountsTable>();
            coasAcctName = coas.OrderBy(n => n.accountName).ToList();
            this.cmbDescription.DataSource = coasAcctName; //mapped dataset

            this.cmbDescription.Splits[0].DisplayColumns["departmentID"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["glSetupID"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["level"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["relatedBalanceSheetAccount"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["parentAccountID"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["recordType"].Visible = false;
            this.cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify; 

            // Picking an item yields the account's id while the box shows its name.
            this.cmbDescription.ValueMember = "id";
            this.cmbDescription.DisplayMember = "accountName";
            this.cmbDescription.ColumnHeaders = false;
            this.cmbDescription.ExtendRightColumn = true;

            // The Col2 measure includes scroll-bar room and sizes both the name column and the
            // whole drop-down.
            int dropDownWidth = GetDropDownWidthCol2(cmbDescription, "accountName");
            this.cmbDescription.Splits[0].DisplayColumns["accountName"].Width = dropDownWidth;
            this.cmbDescription.DropDownWidth = dropDownWidth;
        }

        /// <summary>
        /// InitCmbDept Fills the department combo.
        /// </summary>
        private void InitCmbDept()
        {
            // Replaces the shared depts list that FillDebitAndCreditGrids searches to label the
            // Dept ID cells.
            depts = glc.populateMainDepartments();
            depts = this.DeptSpecialCase(depts);
            this.cmbDept.DataSource = depts; //mapped dataset

            this.cmbDept.Splits[0].DisplayColumns["glSetupID"].Visible = false;
            this.cmbDept.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify; 

            // The value is the departmentID text, the same text the grid's Dept ID cells show.
            this.cmbDept.ValueMember = "departmentID";
            this.cmbDept.DisplayMember = "fullDeptName";
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ExtendRightColumn = true;

            int dropDownWidth1 = GetDropDownWidthCol1(cmbDept, "departmentID");
            int dropDownWidth2 = GetDropDownWidthCol2(cmbDept, "fullDeptName");
            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidth1;
            this.cmbDept.Splits[0].DisplayColumns["fullDeptName"].Width = dropDownWidth2;
            // The drop-down is as wide as its two measured columns together; only the second
            // measure includes scroll-bar width.
            this.cmbDept.DropDownWidth = dropDownWidth1 + dropDownWidth2;
        }
        /// <summary>
        /// DeptSpecialCase Removes item with departmentID = "None"
        /// </summary>
        /// <param name="departments">departments list generated before</param>
        /// <returns></returns>
        private List<MainDepartmentsTable> DeptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Only the first entry whose departmentID is "None" is removed. The list is changed in
            // place and the same instance is returned.
            int i = departments.FindIndex(v => v.departmentID == "None");
            if (i != -1) departments.RemoveAt(i);
            return departments;
        }

        /// <summary>
        /// InitCmbState Filled from the state list.
        /// </summary>
        private void InitCmbState()
        {
            // ToArray hands the combo a new array, so later changes to stateList appear only if
            // this runs again.
            this.cmbStates.DataSource = this.stateList.ToArray(); //mapped dataset
        }

        /// <summary>
        /// InitCmb1099 Filled from the 1099 list.
        /// </summary>
        private void InitCmb1099()
        {
            // Like the state combo, this binds a new array built from list1099 at call time.
            this.cmb1099.DataSource = this.list1099.ToArray(); //mapped dataset
        }

        /// <summary>
        /// SetCombosInGrid Mapper code.
        /// </summary>
        private void SetCombosInGrid()
        {
            // One combo instance serves as the editor for the same column in both grids.
            this.grdDebit.Cols["AMH Code"].Editor = this.cmbAccounts;
            this.grdDebit.Cols["AMH Description"].Editor = this.cmbDescription;
            this.grdDebit.Cols["Dept ID"].Editor = this.cmbDept;

            this.grdCredit.Cols["AMH Code"].Editor = this.cmbAccounts;
            this.grdCredit.Cols["AMH Description"].Editor = this.cmbDescription;
            this.grdCredit.Cols["Dept ID"].Editor = this.cmbDept;
        }

        /// <summary>
        /// InitCmbAccounts Fills coas list & simple mapping.
        /// </summary>
        private void InitCmbAccounts()
        {
            // Loads coas, the shared list that InitCmbDescriptions sorts and
            // FillDebitAndCreditGrids searches by id.
            coas = glc.populateChartOfAccounts();
            this.cmbAccounts.DataSource = coas; //mapped dataset

            this.cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountName"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["glSetupID"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["relatedBalanceSheetAccount"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["parentAccountID"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // Value and display are both accountNumber, the same text the grid's AMH Code cells
            // hold.
            this.cmbAccounts.ValueMember = "accountNumber";
            this.cmbAccounts.DisplayMember = "accountNumber";
            this.cmbAccounts.ColumnHeaders = false;
            this.cmbAccounts.ExtendRightColumn = true;

            int dropDownWidth1 = GetDropDownWidthCol1(cmbAccounts, "accountNumber");
            int dropDownWidth2 = GetDropDownWidthCol2(cmbAccounts, "accountName");
            this.cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = dropDownWidth1;
            this.cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = dropDownWidth2;
            this.cmbAccounts.DropDownWidth = dropDownWidth1 + dropDownWidth2;
        }
        
        /// <summary>
        /// GetDropDownWidth Get the dropdown width max determined width.
        /// </summary>
        /// <param name="cmb">C1 Combo other ones come nulls!</param>
        /// <param name="colName">Column name to run traversal</param>
        /// <returns></returns>
        public int GetDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string data = string.Empty;
            // The width starts at 20 pixels, so an empty list or very short texts still give 20.
            // Each item is measured in the combo's font and the largest width wins: items of 45
            // and 80 pixels give 80.
            int width = 20;
            int newWidth = 0;

            // ListCount bounds the scan, so an empty combo skips the loop and returns the 20-pixel
            // floor.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string txtMessage = cmb.GetItemText(i, colName);
                newWidth = TextRenderer.MeasureText(txtMessage, cmb.Font).Width;
                if (newWidth > width)
                {
                    width = newWidth;
                }
            }
            return width;
        }
        /// <summary>
        /// GetDropDownWidth2 People say it has an extraspace with the scrollbar. 
        /// That's why I added that strange business or logic.
        /// </summary>
        /// <param name="cmb">C1 Combo other ones come nulls!</param>
        /// <param name="colName">Column name to run traversal</param>
        /// <returns></returns>
        public int GetDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string data = string.Empty;
            int width = 20;
            int newWidth = 0;

            // Same scan as GetDropDownWidthCol1: the widest item text in the combo's font, with a
            // floor of 20 pixels.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string txtMessage = cmb.GetItemText(i, colName);
                newWidth = TextRenderer.MeasureText(txtMessage, cmb.Font).Width;
                if (newWidth > width)
                {
                    width = newWidth;
                }
            }
            // Adds the system vertical scroll-bar width. Items of at most 80 pixels with a
            // 17-pixel scroll bar give 97.
            return width + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// GetBoxNumberForForm Based on the 1099 selection box number changes.
        /// </summary>
        private void GetBoxNumberForForm()
        {
            // Only "NEC" rebinds cmbBoxNumber, to listBox1098; any other value leaves the current
            // list in place.
            string s1099 = this.cmb1099.Text;
            switch (s1099)
            {
                case "NEC":
                    this.cmbBoxNumber.DataSource = this.listBox1098.ToArray(); //mapped dataset
                    break;
                default:
                    break;
            }
        }
        #endregion
    }
}
