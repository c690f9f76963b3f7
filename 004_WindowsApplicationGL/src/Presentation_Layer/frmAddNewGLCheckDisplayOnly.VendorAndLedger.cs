/*
 * Fills and saves a display-only check form: picking a vendor by code or name loads that vendor's
 * address and debit lines into grdDebit, and the save routines turn the form into a check register
 * row, a ledger header, a checking-account balance change and ledger detail lines.
 * fillGLGridsFromVendor and addTotalAmount read grid rows, with "(x)" text meaning a negative
 * amount. The save path runs in a fixed order: the check register is saved first, its id goes onto
 * the ledger, and the ledger's id goes onto every detail line. The form fields glc, vendors, coas,
 * depts, mainCheckingAccounts, idLedger, idMainCheckingAccount, savedCheckNumber and
 * savedDebitAmountTotals tie these steps together.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using System;
    using System.Collections.Generic;
    using System.Windows.Forms;
    using global::WindowsApplication_GL.Business_Layer;
    using C1.Win.C1Input;
    using C1.Win.C1List;
    using C1.Win.C1FlexGrid;
    using C1.Win.C1Ribbon;
    using C1.Win.C1Command;


    public partial class frmAddNewGLCheckDisplayOnly : C1RibbonForm
    {
        #region FillForm Functions
        /// <summary>
        /// Loads the vendor's detail rows through glc and copies each non-credit one into grdDebit.
        /// A row is written only if its chart-of-accounts id matches an entry in coas, so unmatched
        /// rows leave no gap. Counter i starts at 1 and increases only on a match.
        /// </summary>
        private void fillGLGridsFromVendor(long id)
        {
            List<MainVendorDetailsTable> vendorDetails = glc.populateMainVendorDetails(id);
            // The grid is cleared before filling, so choosing another vendor replaces the earlier
            // lines instead of adding to them.
            clearGrid();
            ChartOfAccountsTable coa1 = null;
            MainDepartmentsTable dept = null;
            int i = 1;
            foreach (MainVendorDetailsTable vendorDetail in vendorDetails)
            {
                if (!vendorDetail.credit)
                {
                    coa1 = coas.Find(delegate(ChartOfAccountsTable a)
                    {
                        return (a.id == vendorDetail.chartOfAccountsId);
                    });

                    if (coa1 != null)
                    {
                        // The first match writes into row 1 without adding a row, and each later
                        // match appends one. With three matching details, rows 1 to 3 are filled
                        // and two rows are added.
                        if (i > 1) grdDebit.Rows.Add();
                        grdDebit[i, "AccountCode"] = coa1.accountNumber.ToString();
                        grdDebit[i, "AccountTitle"] = coa1.accountName.ToString();
                        grdDebit[i, "Debit"] = vendorDetail.amount.ToString("0.00");
                        dept = depts.Find(delegate(MainDepartmentsTable a)
                        {
                            return (a.id == vendorDetail.departmentID);
                        });

                        // With no matching department, AccountDesc and DepartmentId stay empty,
                        // and getDataFromGrid then leaves idDepartment at its default.
                        if (dept != null)
                        {
                            grdDebit[i, "AccountDesc"] = dept.departmentID.ToString();
                            grdDebit[i, "DepartmentId"] = vendorDetail.departmentID.ToString();
                        }
                        // HiddenId holds the account id that getDataFromGrid reads back. Rows
                        // without it are dropped when saving.
                        grdDebit[i, "HiddenId"] = vendorDetail.chartOfAccountsId.ToString();
                        i = i + 1;
                    }
                }

            }
            addTotalAmount(grdDebit);
        }

        /// <summary>
        /// Sums the "Debit" column from row 1 to the last row, treating text in parentheses as
        /// negative. For example, rows "100.00", "(25.00)" and an empty cell give 75.00. Null cells
        /// and empty text add nothing. Other non-numeric text makes Convert.ToDecimal throw.
        /// </summary>
        private System.Decimal addTotalAmount(C1FlexGrid grd)
        {
            System.Decimal totalAmount = 0;
            System.String val = System.String.Empty;

            for (int i = 1; i <= (grd.Rows.Count - 1); i++)
            {
                if ((grd[i, "Debit"] != null))
                {
                    if (grd[i, "Debit"].ToString().Contains("("))
                    {
                        string valOld = grd[i, "Debit"].ToString();
                        // Split on both '(' and ')' turns "(25.00)" into "", "25.00", "", so
                        // element 1 is the number inside, which is then prefixed with "-".
                        val = "-" + valOld.Split('(', ')')[1];
                    }
                    else
                    {
                        val = grd[i, "Debit"].ToString();
                    }
                    if (val != System.String.Empty) totalAmount = totalAmount + System.Convert.ToDecimal(val);
                }

            }

            return totalAmount;
        }
        #endregion

        #region vendorAddress
        /// <summary>
        /// Fills the address boxes from the address record linked by vendor.idAddressInfo and puts
        /// the vendor's account number in the reference box. It uses its own GLController instance
        /// instead of the form's glc.
        /// </summary>
        private void vendorAddress(MainVendorTable vendor)
        {
            GLController glc = new GLController();
            MainAddressInfoTable maddress = glc.populateMainAddressInfo(vendor.idAddressInfo);
            txtStreetAddress1.Text = maddress.address1;
            txtStreetAddress2.Text = maddress.address2;
            txtCity.Text = maddress.city;
            txtState.Text = maddress.state;
            txtZip.Text = maddress.zip;
            txtReferenceNum.Text = vendor.accountNumber;
        }
        #endregion

        #region cmbVendor codes and name handlers

        /// <summary>
        /// Looks up the typed vendor code by exact string match. On a match it syncs the name,
        /// address and debit grid, then moves to the invoice number. With no match it offers to
        /// register the code. If the user declines or cancels, the code and name are cleared so no
        /// unmatched code stays in the box.
        /// </summary>
        private void cmbVendorCodeHandler()
        {
            MainVendorTable vendor = null;
            vendor = vendors.Find(delegate(MainVendorTable a)
            {
                return (a.vendorID == cmbVendorCode.Text);
            });

            if (vendor != null)
            {
                cmbVendorName.Text = vendor.vendorName;
                vendorAddress(vendor);
                fillGLGridsFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
            else
            {
                // The Spanish prompt asks whether to register the unknown vendor code now. Yes
                // opens the vendor form, prefilled with the typed code.
                DialogResult dialogResult = MessageBox.Show("Este codigo de Suplidor no está registrado." + Environment.NewLine + "¿Desea registrarlo ahora ?",
                    "Código de Suplidor inválido", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (dialogResult == DialogResult.Yes)
                {
                    frmAddNewMainVendor fsw = new frmAddNewMainVendor(cmbVendorCode.Text);
                    fsw.VisualStyle = VeltaTec.visualStyle;
                    DialogResult dr = fsw.ShowDialog();
                    if (dr == DialogResult.OK)
                    {
                        // The search is repeated after initCmbVendorCode. If it still finds
                        // nothing, the fields keep their current text and focus does not move.
                        initCmbVendorCode();
                        MainVendorTable vendor1 = vendors.Find(delegate(MainVendorTable a)
                        {
                            return (a.vendorID == cmbVendorCode.Text);
                        });
                        if (vendor1 != null)
                        {
                            cmbVendorName.Text = vendor1.vendorName;
                            vendorAddress(vendor1);
                            fillGLGridsFromVendor(vendor1.id);
                            txtInvoiceNumber.Focus();
                        }
                    }
                    else
                    {
                        cmbVendorCode.Text = string.Empty;
                        if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                        txtInvoiceNumber.Focus();
                    }
                }
                else
                {
                    cmbVendorCode.Text = string.Empty;
                    if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                    txtInvoiceNumber.Focus();
                }
            }
        }

        /// <summary>
        /// Same lookup as cmbVendorCodeHandler, but by exact vendor name and with no offer to
        /// register. With no match only the code is cleared and the typed name stays, which
        /// getDataFromForm later stores as vendorItemDesc.
        /// </summary>
        private void cmbVendorNameHandler()
        {
            MainVendorTable vendor = null;
            vendor = vendors.Find(delegate(MainVendorTable a)
            {
                return (a.vendorName == cmbVendorName.Text);
            });

            if (vendor != null)
            {
                cmbVendorCode.Text = vendor.vendorID;
                vendorAddress(vendor);
                fillGLGridsFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                txtInvoiceNumber.Focus();
            }
        }

        /// <summary>
        /// On Enter the code list is rebuilt first. With no vendors at all, focus skips to the name
        /// box. An empty code opens the dropdown, and any other text is resolved by
        /// cmbVendorCodeHandler.
        /// </summary>
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                initCmbVendorCode();
                if (vendors.Count != 0)
                {
                    if (cmbVendorCode.Text == "")
                        cmbVendorCode.OpenCombo();
                    else
                        cmbVendorCodeHandler();

                }
                else cmbVendorName.Focus();
                // Marking the key handled stops the control from processing the Enter character
                // itself.
                e.Handled = true;
            }
        }

        /// <summary>
        /// A committed dropdown choice is resolved immediately. An empty selection just moves focus
        /// on to the next control in tab order.
        /// </summary>
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorCode.Text != "")
                cmbVendorCodeHandler();
            else
            {
                SendKeys.Send("{Tab}");
            }

        }

        /// <summary>
        /// Mirrors the code box, except that with no vendors focus goes to the invoice number,
        /// since the name box is the last vendor field.
        /// </summary>
        private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                initCmbVendorName();
                if (vendors.Count != 0)
                {
                    if (cmbVendorName.Text == "")

                        cmbVendorName.OpenCombo();
                    else
                        cmbVendorNameHandler();
                }
                else txtInvoiceNumber.Focus();
                e.Handled = true;
            }
        }
        /// <summary>
        /// Resolves a committed name choice, or tabs onward when the text is empty.
        /// </summary>
        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorName.Text != "")
                cmbVendorNameHandler();
            else
            {
                SendKeys.Send("{Tab}");
            }
        }


        #endregion

        #region PVoucher Handlers

        /// <summary>
        /// The code list is rebuilt on mouse down, so the dropdown is rebuilt each time it is
        /// clicked open.
        /// </summary>
        private void cmbVendorCode_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            initCmbVendorCode();
        }

        /// <summary>
        /// Enter moves focus straight to the first address line instead of relying on tab order.
        /// </summary>
        private void txtVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                txtStreetAddress1.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Enter on the first address line goes directly to the second one.
        /// </summary>
        private void txtStreetAddress1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                txtStreetAddress2.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// From here on, each Enter handler sends a Tab keystroke, so the next field follows the
        /// form's tab order.
        /// </summary>
        private void txtStreetAddress2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void txtCity_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void txtState_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void txtZip_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void txtReferenceNum_KeyPress(object sender, KeyPressEventArgs e)
        {

            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void txtInvoiceNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the date dropdown tabs forward, so picking a date with the mouse also advances
        /// to the next field.
        /// </summary>
        private void dateEditInvoiceDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{Tab}");
        }

        private void dateEditInvoiceDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }
        private void txtDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }

        }

        private void txtCheckMemo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }
        #endregion

        #region Save and Update Functions
        /// <summary>
        /// Builds the ledger header from the form. The vendor is resolved by name first and then by
        /// code. A matched name sets the code box, so the code lookup finds the same vendor. If the
        /// name does not match, the name text is kept as vendorItemDesc, and idVendor can still
        /// come from a matching code.
        /// </summary>
        private LedgerTable getDataFromForm()
        {
            LedgerTable ledgerTable = new LedgerTable();
            ledgerTable.id = idLedger;
            ledgerTable.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;
            if (cmbVendorName.Text != string.Empty)
            {
                vendor = vendors.Find(delegate(MainVendorTable a)
                {
                    return (a.vendorName == cmbVendorName.Text);
                });

                if (vendor != null)
                {
                    cmbVendorCode.Text = vendor.vendorID;
                    ledgerTable.idVendor = vendor.id;
                }
                else ledgerTable.vendorItemDesc = cmbVendorName.Text;
            }
            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(delegate(MainVendorTable a)
                {
                    return (a.vendorID == cmbVendorCode.Text);
                });

                if (vendor != null)
                {
                    cmbVendorName.Text = vendor.vendorName;
                    ledgerTable.idVendor = vendor.id;
                }
            }
            // The dates are copied only when their editors show text, so an empty date leaves the
            // table's default value.
            if (dateEditCheckDate.Text != "") ledgerTable.entryDate = (System.DateTime)dateEditCheckDate.Value;
            if (dateEditInvoiceDate.Text != "") ledgerTable.invoiceDate = (System.DateTime)dateEditInvoiceDate.Value;
            ledgerTable.invoiceNumber = txtInvoiceNumber.Text;
            ledgerTable.additionalEntryDesc = txtDescription.Text;
            // txtDebitTotalAmount must hold parsable decimal text, or Decimal.Parse throws and
            // nothing is saved.
            ledgerTable.totalAmount = System.Decimal.Parse(txtDebitTotalAmount.Text);
            return ledgerTable;
        }

        /// <summary>
        /// Returns the selected checking account from mainCheckingAccounts with its balance changed
        /// by savedDebitAmountTotals minus the current total. For example, a balance of 1000, a
        /// saved total of 150 and a new total of 200 give 950. The record is returned after being
        /// changed in place.
        /// </summary>
        private MainCheckingAccountsTable getCheckingAccountDataFromForm()
        {
            MainCheckingAccountsTable mainCheckingAccountTable =
            mainCheckingAccounts.Find(delegate(MainCheckingAccountsTable a)
            { return (a.id == idMainCheckingAccount); });
            mainCheckingAccountTable.accountBalance = mainCheckingAccountTable.accountBalance +
                (savedDebitAmountTotals - System.Decimal.Parse(txtDebitTotalAmount.Text));
            // lastCheckNumber advances only while the check number still equals the value stored
            // as savedCheckNumber by displayBalancesAndCheck. A hand-edited number leaves it as it
            // was.
            if (savedCheckNumber == txtCheckNumber.Text)
                mainCheckingAccountTable.lastCheckNumber = System.Int64.Parse(txtCheckNumber.Text);
            return mainCheckingAccountTable;
        }

        #region Check Register Entry
        /// <summary>
        /// Builds a register row with the given id, fixed type 1 and not voided. The check date is
        /// cast from dateEditCheckDate.Value, so it needs a date set. For a new ledger (idLedger 0)
        /// createDate is the check date; otherwise only changedDate is set, to today.
        /// </summary>
        private MainCheckRegisterTable getCheckRegisterDataFromForm(long idCheckRegister)
        {
            MainCheckRegisterTable mainCheckRegister = new MainCheckRegisterTable();
            mainCheckRegister.id = idCheckRegister;
            mainCheckRegister.idCheckingAccount =
            mainCheckingAccounts.Find(delegate(MainCheckingAccountsTable a)
            { return (a.id == idMainCheckingAccount); }).id;
            mainCheckRegister.memoCheck = txtCheckMemo.Text;
            mainCheckRegister.checkNumber = txtCheckNumber.Text;
            mainCheckRegister.checkDate = (System.DateTime)dateEditCheckDate.Value;
            mainCheckRegister.checkTotalAmount = System.Decimal.Parse(txtDebitTotalAmount.Text);
            mainCheckRegister.checkType = 1;
            mainCheckRegister.checkVoid = false;
            if (idLedger == 0)
                mainCheckRegister.createDate = mainCheckRegister.checkDate;
            else mainCheckRegister.changedDate = System.DateTime.Today;
            return mainCheckRegister;
        }
        #endregion
        #region Ledger Details Entry
        /// <summary>
        /// Turns each grid row into a detail line holding the account, amount (with "(x)" read as
        /// negative), department and idLedger, which here is the parameter and not the field.
        /// Credit is set from the grid's control name: false for "grdDebit", true for "grdCredit".
        /// </summary>
        private List<LedgerDetailsTable> getDataFromGrid(C1FlexGrid grd, long idLedger)
        {
            List<LedgerDetailsTable> ledgerDetailList = new List<LedgerDetailsTable>();
            LedgerDetailsTable ledgerDetailTable = null;
            System.String val = System.String.Empty;

            // The loop runs through the last row inclusive, as addTotalAmount does, so a debit in
            // the grid's final row gets a detail line like any other row.
            for (int i = 1; i <= (grd.Rows.Count - 1); i++)
            {
                ledgerDetailTable = new LedgerDetailsTable();
                if ((grd[i, "HiddenId"] != null))
                {
                    if (grd[i, "HiddenId"].ToString() != "")
                    {
                        ledgerDetailTable.idAccount = System.Int64.Parse(grd[i, "HiddenId"].ToString());
                    }
                }
                if ((grd[i, "Debit"] != null))
                {
                    if (grd[i, "Debit"].ToString() != "")
                    {
                        val = grd[i, "Debit"].ToString();
                        if (val.Contains("(")) val = "-" + val.Split('(', ')')[1];
                        ledgerDetailTable.amount = System.Decimal.Parse(val);
                    }
                }
                if ((grd[i, "DepartmentId"] != null))
                {
                    if (grd[i, "DepartmentId"].ToString() != "")
                    {
                        ledgerDetailTable.idDepartment = System.Int64.Parse(grd[i, "DepartmentId"].ToString());
                    }
                }

                ledgerDetailTable.idLedger = idLedger;

                if (grd.Name == "grdDebit") ledgerDetailTable.credit = false;
                else if (grd.Name == "grdCredit") ledgerDetailTable.credit = true;

                // Rows whose HiddenId is missing or empty keep idAccount 0 and are left out, so
                // blank or partly filled rows create no detail lines.
                if(ledgerDetailTable.idAccount!=0) ledgerDetailList.Add(ledgerDetailTable);
            }
            return ledgerDetailList;
        }
        #endregion
        #region Save and Update Entries
        private LedgerTable createLedgerEntry()
        {
            return getDataFromForm();
        }

        /// <summary>
        /// A new ledger gets a register row with id 0. An existing one reloads its ledger so the
        /// update targets the register row already linked to it.
        /// </summary>
        private MainCheckRegisterTable createCheckRegisterEntry()
        {
            MainCheckRegisterTable mainCheckRegister = null;
            if (idLedger == 0)
                mainCheckRegister = getCheckRegisterDataFromForm(idLedger);
            else
            {
                LedgerTable ledgerTable = glc.populateLedger(idLedger);
                mainCheckRegister = getCheckRegisterDataFromForm(ledgerTable.idMainCheckRegister);
            }
            return mainCheckRegister;
        }

        /// <summary>
        /// Adds one balancing credit line to the grid's debit lines. Its amount is the grdDebit
        /// total, posted to the checking account's chart-of-accounts id. For example, debits of 100
        /// and 50 give a 150 credit.
        /// </summary>
        private List<LedgerDetailsTable> createLedgerDetailsEntry(long idLedger)
        {
            List<LedgerDetailsTable> ledgerDetailsList = getDataFromGrid(grdDebit, idLedger);
            LedgerDetailsTable ledgerDetail = new LedgerDetailsTable();
            ledgerDetail.amount = addTotalAmount(grdDebit);
            ledgerDetail.credit = true;
            ledgerDetail.idAccount = mainCheckingAccounts.Find(delegate(MainCheckingAccountsTable a)
            { return (a.id == idMainCheckingAccount); }).idChartOfAccounts;
            ledgerDetail.idLedger = idLedger;
            ledgerDetailsList.Add(ledgerDetail);
            return ledgerDetailsList;
        }

        private MainCheckingAccountsTable createMainChekingAccountEntry()
        {
            return getCheckingAccountDataFromForm();
        }
        #endregion

        /// <summary>
        /// The order matters. The register is saved before its id is copied onto the ledger, and
        /// the ledger is saved before its id is given to the detail lines, so each id is read only
        /// after its save.
        /// </summary>
        private void saveNewCheckLedgerEntryForm()
        {
            MainCheckRegisterTable mainCheckRegisterTable = createCheckRegisterEntry();
            glc.saveMainCheckRegister(mainCheckRegisterTable);
            LedgerTable ledgerTable = createLedgerEntry();
            ledgerTable.idMainCheckRegister = mainCheckRegisterTable.id;
            ledgerTable.ledgerTypeEntries = 1;
            // A new ledger's createDate equals its entry date, not today's date.
            ledgerTable.createDate = ledgerTable.entryDate;
            glc.saveLedger(ledgerTable);
            MainCheckingAccountsTable mainCheckingAccountsTable = createMainChekingAccountEntry();
            glc.updateMainCheckingAccounts(mainCheckingAccountsTable);
            List<LedgerDetailsTable> ledgerDetailsList = createLedgerDetailsEntry(ledgerTable.id);
            glc.saveLedgerDetails(ledgerDetailsList);
            txtAccountBalance.Text = mainCheckingAccountsTable.accountBalance.ToString("0.00");
            // Stores the id of the account that was just updated, which displayBalancesAndCheck
            // then reloads.
            idMainCheckingAccount = mainCheckingAccountsTable.id;
        }

        /// <summary>
        /// The same order as a new save, but the rows are updated instead of inserted.
        /// </summary>
        private void saveUpdateCheckLedgerEntryForm()
        {
            MainCheckRegisterTable mainCheckRegisterTable = createCheckRegisterEntry();
            glc.updateMainCheckRegister(mainCheckRegisterTable);
            LedgerTable ledgerTable = createLedgerEntry();
            ledgerTable.idMainCheckRegister = mainCheckRegisterTable.id;
            ledgerTable.changedDate = System.DateTime.Today;
            glc.updateLedger(ledgerTable);
            MainCheckingAccountsTable mainCheckingAccountsTable = createMainChekingAccountEntry();
            glc.updateMainCheckingAccounts(mainCheckingAccountsTable);
            // The ledger's old detail lines are deleted and then rebuilt from the grid, so removed
            // or changed lines do not remain.
            glc.deleteLedgerDetails(ledgerTable.id);
            List<LedgerDetailsTable> ledgerDetailsList = createLedgerDetailsEntry(ledgerTable.id);
            glc.saveLedgerDetails(ledgerDetailsList);
            txtAccountBalance.Text = mainCheckingAccountsTable.accountBalance.ToString("0.00");
        }

        /// <summary>
        /// Shows the check just handled as "&lt;number&gt; por &lt;amount&gt;" and reloads the
        /// account balance. It then fills in the next check number from the stored last number.
        /// </summary>
        private void displayBalancesAndCheck()
        {
            lblLastCheck.Visible = true;
            txtLastCheck.Visible = true;
            txtLastCheck.Text = txtCheckNumber.Text + " por " + System.Decimal.Parse(txtDebitTotalAmount.Text).ToString("0.00");
            MainCheckingAccountsTable mainCheckingAccountsTable = glc.populateMainCheckingAccounts(idMainCheckingAccount);
            txtAccountBalance.Text = mainCheckingAccountsTable.accountBalance.ToString("0.00");
            txtCheckNumber.Text = getCheckNumber(mainCheckingAccountsTable.lastCheckNumber);
            // Keeps the new number so that getCheckingAccountDataFromForm can tell whether the
            // user kept the suggested check number.
            savedCheckNumber = txtCheckNumber.Text;
        }
        #endregion
    }
}
