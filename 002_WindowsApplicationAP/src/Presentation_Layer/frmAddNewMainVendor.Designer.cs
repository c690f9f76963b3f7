using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.Runtime.CompilerServices;
using System.Drawing;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.C1Pdf;
using C1.Win.C1Command;
using C1.Win.C1InputPanel;
using C1.C1Report;

using WindowsApplication_AP.Business_Layer;



namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1RibbonForm
    {

        [MethodImpl(MethodImplOptions.NoInlining)]
        void PassiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "PassiveGridCellBackground");
        }
   
        [MethodImpl(MethodImplOptions.NoInlining)]
        void colorBackground_Enter(object sender, EventArgs e)
        {
            if(sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if(sender is C1TextBox)
                ((C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if(sender is C1Combo)
                ((C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            else if(sender is System.Windows.Forms.MaskedTextBox)
                ((System.Windows.Forms.MaskedTextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void colorBackground_Leave(object sender, EventArgs e)
        {
            if(sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            else if(sender is C1TextBox)
                ((C1TextBox)sender).BackColor = System.Drawing.Color.White;
            else if(sender is C1Combo)
                ((C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            else if(sender is System.Windows.Forms.MaskedTextBox)
                ((System.Windows.Forms.MaskedTextBox)sender).BackColor = System.Drawing.Color.White;
        }

       
        #region OK Button Event


        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtVendorID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtFederalID.Focus();
                e.Handled = true;
            }   
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtFederalID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtVendorName.Focus();
                e.Handled = true;
            }
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            ActiveGridCellBackground((C1FlexGrid)sender);
        }

        
        [MethodImpl(MethodImplOptions.NoInlining)]
        void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            PassiveGridCellBackground((C1FlexGrid)sender);
        }
       
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtAddressLine1.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtAddressLine1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtAddressLine2.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtAddressLine2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtCity.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtCity_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                cmbStates.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void maskedZipCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                maskedPhoneNumber.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void maskedPhoneNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtReferenceNumber.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtReferenceNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtComments.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void txtComments_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                txtPaymentTerms.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmbStates_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                maskedZipCode.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmbStates_SelectionChangeCommitted(object sender, EventArgs e)
        {
            maskedZipCode.Focus();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmbBoxNumber_KeyPress(object sender, KeyPressEventArgs e)
        {

            if (e.KeyChar == 13)
            {
                btnOK.Focus();
                e.Handled = true;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmbBoxNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            btnOK.Focus();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmb1099_KeyPress(object sender, KeyPressEventArgs e)
        {


            if (e.KeyChar == 13)
            {
                cmbBoxNumber.Focus();
                GetBoxNumberForForm();
                e.Handled = true;
            }

        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void cmb1099_SelectionChangeCommitted(object sender, EventArgs e)
        {
            GetBoxNumberForForm();
            cmbBoxNumber.Focus();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        bool VendorAlreadyExists()
        {
            MainVendor vendor = null;

            if (txtVendorID.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorID == txtVendorID.Text);
                if (vendor != null)
                {
                    System.Windows.Forms.MessageBox.Show("An Account Payable Vendor with the Vendor ID : " + vendor.vendorID + " already exists." + "\n\t" +
                        "Please try another Vendor ID", "Account Exists", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                    txtVendorID.Focus();
                    return true;
                }
            }
            return false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        bool IsGridCellsInputInvalid(C1FlexGrid grd)
        {
            string validStr = string.Empty;

            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                //validate account
                if (grd[i, "Account"] != null)
                {
                    validStr = grd[i, "Account"].ToString();
                    if (validStr != "")
                    {
                        validStr = ParseForValidInput(validStr);
                        if (validStr.Equals(""))
                        {
                            System.Windows.Forms.MessageBox.Show("One of the rows in the Account Column is invalid.", "Invalid Account Row", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, grd.Cols["Account"].Index);
                            return true;

                        }
                        ChartOfAccounts acct = coas.Find(acc => acc.accountNumber == float.Parse(validStr));
                        if (acct == null)
                        {
                            System.Windows.Forms.MessageBox.Show("One of the Account entered isn't in the system." + "\n\t" + "Please correct this entry and re-save.",
                                "Account Not Found", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, grd.Cols["Account"].Index);
                            return true;
                        }
                    }
                }
                //validate amount
                if (grd[i, "Amount"] != null)
                {
                    validStr = grd[i, "Amount"].ToString();
                    if (validStr != "")
                    {
                        validStr = FormatValidInput(validStr);
                        validStr = ParseForValidInput(validStr);
                        if (validStr.Equals(""))
                        {
                            System.Windows.Forms.MessageBox.Show("One of the entries in the Amount Column contains an error.", "Invalid Amount Row",
                                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, grd.Cols["Amount"].Index);
                            return true;
                        }
                    }
                }
                //validate department
                if (grd[i, "Department"] != null)
                {
                }

            }
            return false;
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        void btnOK_Click(object sender, EventArgs e)
        {
            if (txtVendorName.Text == string.Empty)
            {
                System.Windows.Forms.MessageBox.Show("Vendor Name should not be blank.", "Invalid Vendor Name", 
                                                     System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                txtVendorName.Focus();
                DialogResult = System.Windows.Forms.DialogResult.Cancel;
                return;
            }
            //grid validation - check for invalid data
            if (IsGridCellsInputInvalid(grdDebit))
                return;

            if (IsGridCellsInputInvalid(grdCredit))
                return; 

            //check for existing entry for save operation, continue if OK for save
            if (idVendorCurrent == 0)
            {
                if (VendorAlreadyExists())
                {
                    vendorCode = string.Empty;
                    return;
                }
            }
            if (idVendorCurrent != 0)
            {
                UpdateMainVendorInfo();
                vendorCode = txtVendorID.Text;
            }
            else
            {
                SaveVendorInfo();
                vendorCode = txtVendorID.Text;
            }
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        void UpdateMainVendorInfo()
        {
            WELSANOR.MainSecurityManager securityMgr = new WELSANOR.MainSecurityManager();

            //change the Main Vendor information
            MainVendor vendor = new MainVendor();
            MainAddressInfo address = new MainAddressInfo();
            vendor = apc.populateMainVendors(idVendorCurrent);
            vendor.id = idVendorCurrent;
            vendor.vendorID = txtVendorID.Text;

            vendor.vendorName = txtVendorName.Text;
            vendor.federalId = securityMgr.StringEncrypt(txtFederalID.Text, APGlobalVariables.flipFlop);
            vendor.accountNumber = txtReferenceNumber.Text;
            vendor.comments = txtComments.Text;

            //update the Main Address Information
            address = apc.populateMainAddressInfo(vendor.idAddressInfo);
            address.address1 = txtAddressLine1.Text;
            address.address2 = txtAddressLine2.Text;
            address.city = txtCity.Text;
            address.state = cmbStates.Text;
            address.zip = maskedZipCode.Text;
            address.phone = maskedPhoneNumber.Text;
            address.changedDate = DateTime.Today;

            if (txtPaymentTerms.Text == string.Empty)
                vendor.paymentTerms = 0;
            else
                vendor.paymentTerms = int.Parse(txtPaymentTerms.Text);

            if (txtDiscountPercentage.Text == string.Empty)
                vendor.discountPercentage = 0.0f;
            else
                vendor.discountPercentage = float.Parse(txtDiscountPercentage.Text);

            if (txtDaysDiscount.Text == string.Empty)
                vendor.numberOfDaysForDiscount = 0;
            else
                vendor.numberOfDaysForDiscount = int.Parse(txtDaysDiscount.Text);

            if (cmb1099.Text != string.Empty)
                vendor.type1099 = cmb1099.Text;
            vendor.boxNumber1099 = cmbBoxNumber.Text;
            vendor.changeDate = DateTime.Today;

            List<MainVendorDetails> vendordetailsDebit = GetDataFromGrid(grdDebit, vendor.id);
            List<MainVendorDetails> vendorDetailsCredit = GetDataFromGrid(grdCredit, vendor.id);

            //0 ID for new entries from grid
            List<MainVendorDetails> vendorDetailsDebitUpdate = vendordetailsDebit.FindAll(debit => debit.id > 0);
            List<MainVendorDetails> vendorDetailsDebitSave = vendordetailsDebit.FindAll(debit => debit.id == 0);

            List<MainVendorDetails> vendorDetailsCreditUpdate = vendorDetailsCredit.FindAll(credit => credit.id > 0);
            List<MainVendorDetails> vendorDetailsCreditSave = vendorDetailsCredit.FindAll(credit => credit.id == 0);

            apc.UpdateMainAddressInfo(address);
            apc.UpdateMainVendors(vendor);

            if (vendorDetailsDebitUpdate.Count > 0)
            {
                apc.UpdateMainVendorDetails(vendorDetailsDebitUpdate);
            }
            if (vendorDetailsDebitSave.Count > 0)
            {
                apc.SaveMainVendorDetails(vendorDetailsDebitSave); //save
            }

            if (vendorDetailsCreditUpdate.Count > 0)
            {
                apc.UpdateMainVendorDetails(vendorDetailsCreditUpdate);
            }
            if (vendorDetailsCreditSave.Count > 0)
            {
                apc.SaveMainVendorDetails(vendorDetailsCreditSave); //save
            }

            apc.UpdateMainVendorDetails(vendorDetailsCredit);
            
        }
        #endregion

        #region Grid Events

        [MethodImpl(MethodImplOptions.NoInlining)]
        void DeptColHandler(C1FlexGrid grd, string department)
        {
            InitCmbDept();

            if (department == string.Empty)
            {
                grd[grd.Row, "Department"] = string.Empty;
                grd.Select(grd.Row + 1, grd.Cols["Account"].Index);

            }
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        void grd_AfterEdit(object sender, RowColEventArgs e)
        {
            C1FlexGrid grid = (C1FlexGrid)sender;

            if (grid.Col == grid.Cols["Account"].Index)
            {
                AccountColHandler(grid, cmbAccounts.Text);
            }
            else if (grid.Col == grid.Cols["Description"].Index)
            {
                DescriptionColHandler(grid, cmbDescription.Text);
            }
            else if (grid.Col == grid.Cols["Amount"].Index)
            {
                AmountColHandler(grid);
            }
            else if (grid.Col == grid.Cols["Department"].Index)
            {
                DeptColHandler(grid, cmbDept.Text);
            }
        }
        #region Helpers

        [MethodImpl(MethodImplOptions.NoInlining)]
        string FormatValidInput(string inputStr)
        {
            if (inputStr.Contains("+") && inputStr.IndexOfAny(new char[] { '(', ')' }) >= 0)
                inputStr = "0" + inputStr.Split(new char[] { '(', ')' })[1];
            else if (inputStr.Contains("="))
                inputStr = inputStr.Replace("=", "");
            return inputStr;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        string ParseForValidInput(string inputStr)
        {
            decimal value = 0;
            if (!decimal.TryParse(inputStr, out value))
                return string.Empty;
            return value.ToString();
        }



        [MethodImpl(MethodImplOptions.NoInlining)]
        string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            string newAmount = string.Empty;
            string amountStr = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);
            decimal tempAmount = 0;
            if (amountStr.Contains("."))
            {
                newAmount = amount.ToString("#,##0.00##");
            }
            else
            {
                tempAmount = amount / 100;
                newAmount = tempAmount.ToString("#,##0.00#");
            }
            return newAmount;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        void AmountColHandler(C1FlexGrid grd)
        {
            DataTable computeDataTable = new DataTable();
            string amountStr = grd[grd.Row, grd.Col] as string;
            if (amountStr != null)
            {
                if (amountStr != "" && amountStr != ".")
                {
                    amountStr = FormatValidInput(amountStr);
                    object amount;
                    try
                    {
                        amount = computeDataTable.Compute(amountStr, string.Empty);
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("The entry for the Amount column contains an error", "Amount Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["Amount"].Index);
                        return;
                    }
                    // A result that is not a number (true, a text) reads as 0.
                    decimal newAmount;
                    decimal.TryParse(ParseForValidInput(amount.ToString()), out newAmount);
                    if (glSetup.open5 == "Yes")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(newAmount);
                    else
                        grd[grd.Row, grd.Col] = newAmount.ToString("#,##0.00");
                    amountStr = string.Empty;
                }
                InitCmbDept();
                if (depts.Count == 0)
                    grd.Select(grd.Row + 1, grd.Cols["Account"].Index);
                else
                    grd.Select(grd.Row, grd.Cols["Department"].Index);
            }
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        void DescriptionColHandler(C1FlexGrid grd, string acctName)
        {
            if (acctName == string.Empty) return;
            ChartOfAccounts coa = coas.Find(acct => acct.accountName == acctName);
            if (coa != null)
            {
                grd[grd.Row, "Description"] = coa.accountName;
                grd[grd.Row, "Account"] = coa.accountNumber;
                grd[grd.Row, "AccountID"] = coa.id;
                grd.Select(grd.Row, grd.Cols["Amount"].Index);
            }
        }

        #endregion
        #endregion
    }
}
