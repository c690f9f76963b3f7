/*
 * Handles the amount cells and the journal and vendor pickers of the GL entry form, keeping the
 * debit and credit grids and their total boxes in step. Typed amounts are evaluated as arithmetic,
 * reformatted and re-totalled, and then focus moves to the department column, a new row or the OK
 * button. Journal and vendor text is resolved against the in-memory journals and vendors lists.
 * Unknown values can be created through a modal form, after which the list is reloaded and the
 * lookup runs again. When a vendor is resolved and idLedger is 0, the vendor's stored detail lines
 * are copied into both grids and their totals are recomputed.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Runs on the current cell of either grid, where the cell holds raw user text.
        /// </summary>
        private void amountColHandler(C1FlexGrid grd)
        {
            DataTable dtFormula = new DataTable();
            object strNumVal;
            // The cell is read as a string, so a non-string value yields null and the whole
            // handler does nothing.
            string EditText = grd[grd.Row, grd.Col] as string;
            decimal strDecimalVal=0;

            if (EditText != null)
            {
                if (EditText != "" && EditText != "0.00")
                {
                    EditText = formatValidInput(EditText);
                    // DataTable.Compute evaluates the text as an expression, so typing "10+5*2"
                    // stores 20; on a syntax error the user is warned and put back on the Amount
                    // column of the same row.
                    try { strNumVal = dtFormula.Compute(EditText, string.Empty); }
                    catch (Exception) { MessageBox.Show("check input", "Let's Keep It Real", MessageBoxButtons.OK, MessageBoxIcon.Warning); grd.Focus(); grd.Select(grd.Row, grd.Cols["Amount"].Index); return; }
                    // The computed object is round-tripped through parseForValidInput, which turns
                    // anything non-numeric into 0 rather than throwing.
                    decimal dec = Decimal.Parse(parseForValidInput(strNumVal.ToString()));
                    strDecimalVal=dec;
                    
                    // The setup flag "T" switches to the automated decimal-point formatter;
                    // otherwise the value is shown with two decimals and group separators, e.g.
                    // 1234.5 becomes "1,234.50".
                    if(glSetup.open5 =="T")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(dec);
                    else
                        grd[grd.Row, grd.Col] = dec.ToString("N2");

                    EditText = string.Empty;
                    setTotalAmount(grd);
                }
                else
                {
                    // An empty or "0.00" cell on the debit grid is filled with the balancing
                    // figure: with a debit total box of 100.00 and credit rows summing to 40.00,
                    // the cell becomes 60.00. Empty credit cells are left alone.
                    if (grd.Name.Equals("grdDebit"))
                    {
                        if (EditText.Equals(string.Empty) || EditText.Equals("0.00"))
                        {
                            if (txtDebitTotalAmount.Text!=string.Empty)
                            {
                                grd[grd.Row, grd.Col] = (Decimal.Parse(txtDebitTotalAmount.Text) - addTotalAmount(grdCredit)).ToString("N2");
                            }
                            setTotalAmount(grd);
                        }
                    }
                }
                // Departments are reloaded before choosing where focus goes next, because the
                // branch depends on whether any exist.
                initCmbDept();
                // With no departments, the Dept # column is skipped and the cursor moves to the
                // next row's Account #. On the credit grid, a credit sum equal to the debit total
                // ends entry by focusing OK.
                if (depts.Count == 0)
                {
                    if (grd.Name.Equals("grdCredit"))
                    {
                        strDecimalVal=addTotalAmount(grdCredit);
                        // The debit total box is parsed on every pass through this branch, so it
                        // must hold a number.
                        if(strDecimalVal==Decimal.Parse(txtDebitTotalAmount.Text))
                        {
                            btnOk.Focus();
                        }
                        else{
                            EnsureSingleNewRowCredit();
                            grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                        }
                    }
                    else
                    {
                        EnsureSingleNewRowDebit();
                        grd.Select(grd.Row + 1, grd.Cols["Account #"].Index);
                    }
                }
                else
                        grd.Select(grd.Row, grd.Cols["Dept #"].Index);
            }
        }

        /// <summary>
        /// Accepts the journal text only on an exact, case-sensitive match of a journal ID;
        /// otherwise it leaves the text and the focus unchanged.
        /// </summary>
        private void cmbJournalHandler()
        {
            JournalTable jr = null;

            jr = journals.Find(jt => jt.journalID.Equals(cmbJournal.Text));
            if (jr != null)
            {
                cmbJournal.Text = jr.journalID;
                txtEntryDescription.Focus();
            }
        }

        /// <summary>
        /// Resolves the typed journal and, when no ID matches, offers to create one.
        /// </summary>
        private void cmbJournalHandlerKeyPress()
        {
            JournalTable jr = null;

            jr = journals.Find(jt => jt.journalID.Equals(cmbJournal.Text));
            if (jr != null)
            {
                cmbJournal.Text = jr.journalID;
                txtEntryDescription.Focus();
            }
            else
            {
                DialogResult dialogSaved; dialogSaved = MessageBox.Show("That's not An official journal number, would you like to add it now?", "Let's Keep It Real", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (dialogSaved == DialogResult.Yes)
                {
                    // The new-journal form is seeded with the typed text.
                    frmAddNewGLJournal frmJournal = new frmAddNewGLJournal(cmbJournal.Text);
                    frmJournal.VisualStyle = VeltaTec.visualStyle;
                    DialogResult diagHandled = frmJournal.ShowDialog();
                    if (diagHandled == DialogResult.OK)
                    {
                        // The journal list is reloaded before searching again, so a journal saved
                        // by the dialog can be found by the same text.
                        initCmbJournal();
                        jr = journals.Find(jt => jt.journalID.Equals(cmbJournal.Text));
                        if (jr != null)
                        {
                            cmbJournal.Text = jr.journalID;
                            txtEntryDescription.Focus();
                        }
                    }
                    else
                        cmbJournal.Text = string.Empty;
                }
                else
                {
                    cmbJournal.Text = string.Empty;
                    txtEntryDescription.Focus();
                }
            }
        }

        /// <summary>
        /// Resolves the vendor typed or picked in the name box and moves focus to the journal box
        /// whether or not a vendor is found.
        /// </summary>
        private void cmbVendorNameHandler()
        {
            bool found = false;
            String test;
            MainVendorTable vd = null;
            // Only trailing spaces are trimmed, and only for the existence check; the lookups
            // further down use the untrimmed text.
            test = cmbVendorName.Text.TrimEnd(new char[] { ' ' });
            foreach (MainVendorTable vds in vendors)
            {
                if (vds.vendorName == test) { found = true; break; }
                
            }

            // No vendor is resolved unless some vendor name equals the trimmed text exactly.
            if (found)
            {
                if (cmbVendorName.SelectedValue == null)
                {
                    // Without a bound selection, the lookup uses the typed name, or selectedValue
                    // when it is non-empty; both are compared against vendorName.
                    if (selectedValue == "") { vd = vendors.Find(jt => jt.vendorName.Equals(cmbVendorName.Text)); }
                    else
                        vd = vendors.Find(jt => jt.vendorName.Equals(selectedValue));
                }
                else
                {
                    // A bound selection is treated as the vendor's numeric id and remembered in
                    // selectedValue for later calls.
                    vd = vendors.Find(jt => jt.id == (Convert.ToInt64(cmbVendorName.SelectedValue)));
                    selectedValue = cmbVendorName.SelectedValue.ToString();
                }
            }

            if (vd != null)
            {

                cmbVendorCode.Text = vd.vendorID;
                // Template lines are copied only when idLedger is 0; otherwise the grids keep
                // their rows.
                if (idLedger == 0)
                {
                	fillGLGridsFromVendor(vd.id);
                }

                
                cmbJournal.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                cmbJournal.Focus();
            }
            found = false;
        }

        /// <summary>
        /// Same resolution as cmbVendorNameHandler but without the existence check, so a name that
        /// matches no vendor can still resolve through SelectedValue.
        /// </summary>
        private void cmbVendorNameHandlerPEPE() {
            MainVendorTable vd = null;

            // TrimEnd with an empty character array removes all trailing whitespace, and the
            // result is written back into the box.
            cmbVendorName.Text = cmbVendorName.Text.TrimEnd(new char[] {  });
            if (cmbVendorName.SelectedValue == null)
            {
                if (selectedValue == "") { vd = vendors.Find(jt => jt.vendorName.Equals(cmbVendorName.Text)); }
                else
                    vd = vendors.Find(jt => jt.vendorName.Equals(selectedValue));
            }
            else
            {
                vd = vendors.Find(jt => jt.id == (Convert.ToInt64(cmbVendorName.SelectedValue)));
                selectedValue = cmbVendorName.SelectedValue.ToString();
            }

            if (vd != null)
            {

                cmbVendorCode.Text = vd.vendorID;
                if (idLedger == 0) fillGLGridsFromVendor(vd.id);

                
                cmbJournal.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                cmbJournal.Focus();
            }
        }


        

        /// <summary>
        /// Looks up a vendor by exact code and, on a match, fills the name and the grids; an
        /// unknown code changes nothing and prompts nothing.
        /// </summary>
        private void SetVendorEntry()
        {
            MainVendorTable vd = null;

            vd = vendors.Find(jt => jt.vendorID.Equals(cmbVendorCode.Text));
            if (vd != null)
            {
                cmbVendorName.Text = vd.vendorName;
                if (idLedger == 0)
                {
                	fillGLGridsFromVendor(vd.id);
                }

                cmbJournal.Focus();
            }
        }

        /// <summary>
        /// Enter-key variant of code resolution, which clears the keyPressEnter flag before doing
        /// anything else.
        /// </summary>
        private void CmbVendorCodeKeyEnterHandler()
        {
            MainVendorTable vd = null;
            keyPressEnter = false;

            vd = vendors.Find(jt => jt.vendorID.Equals(cmbVendorCode.Text));
            if (vd != null)
            {
                cmbVendorName.Text = vd.vendorName;
                if (idLedger == 0) fillGLGridsFromVendor(vd.id);

                cmbJournal.Focus();
            }
            else
            {
                DialogResult dialogSaved;
                dialogSaved = MessageBox.Show("We have to add the Vendor first, would you like to do so now?", "Let's Keep It Real", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (dialogSaved == DialogResult.Yes)
                {
                    frmAddNewMainVendor frmMainVendor = new frmAddNewMainVendor(cmbVendorCode.Text);
                    frmMainVendor.VisualStyle = VeltaTec.visualStyle;
                    DialogResult diagHandled = frmMainVendor.ShowDialog();
                    if (diagHandled == DialogResult.OK)
                    {
                        // The code saved in the vendor dialog replaces the typed text before the
                        // list is reloaded, so SetVendorEntry looks up that code.
                        cmbVendorCode.Text = frmMainVendor.vendorCode;
                        initCmbVendorCode(); 
                        this.SetVendorEntry();
                    }
                    else
                    {
                        // Cancelling the dialog keeps the typed code but blanks the name and
                        // returns focus to the code box.
                        if (cmbVendorName.Text != string.Empty)  cmbVendorName.Text = string.Empty;
                        cmbVendorCode.Focus();
                    }

                }
                else
                {
                    // Declining clears both boxes and keeps focus on the code box so another code
                    // can be entered.
                    cmbVendorCode.Text = string.Empty;

                    if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                    cmbVendorCode.Focus();

                }
            }
        }

        /// <summary>
        /// Resolves the typed vendor code and offers to create the vendor when no code matches.
        /// </summary>
        private void cmbVendorCodeHandler()
        {
            MainVendorTable vd = null;

            vd = vendors.Find(jt => jt.vendorID.Equals(cmbVendorCode.Text));
            if (vd != null)
            {
                cmbVendorName.Text = vd.vendorName;
                if (idLedger == 0) fillGLGridsFromVendor(vd.id);

                cmbJournal.Focus();
            }
            else
            {
                DialogResult dialogSaved;
                dialogSaved = MessageBox.Show("We have to add the Vendor first, would you like to do so now?", "Let's Keep It Real", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (dialogSaved == DialogResult.Yes)
                {
                    frmAddNewMainVendor frmMainVendor = new frmAddNewMainVendor(cmbVendorCode.Text);
                    frmMainVendor.VisualStyle = VeltaTec.visualStyle;
                    DialogResult diagHandled = frmMainVendor.ShowDialog();
                    if (diagHandled == DialogResult.OK)
                    {
                        initCmbVendorCode();
                        // After a saved dialog, the list is reloaded and the handler runs again
                        // with the box's current text. If that text still matches no vendor, the
                        // prompt appears again.
                        cmbVendorCodeHandler();
                    } else
                    {
                        if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                        cmbVendorCode.Focus();
                    }
                        
                }
                else {
                    cmbVendorCode.Text = string.Empty;
                    
                    if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                    // Unlike the Enter-key handler, declining here moves on to the journal box.
                    cmbJournal.Focus();

                }
            }
        }

        /// <summary>
        /// Sums the Amount column from row 1 to the last row, skipping null cells and cells that
        /// become empty strings; Convert.ToDecimal accepts grouped text such as "1,234.50".
        /// </summary>
        private decimal addTotalAmount(C1FlexGrid grd)
        {
            decimal total=0;
            string strVal = string.Empty;

            for (int i = 1; i <= grd.Rows.Count - 1; i++)
            {
                if (grd[i, "Amount"] != null) {
                    if (grd[i, "Amount"].ToString().Contains("Hours"))
                    {
                        //Hack the flexgrid cell which may hold a total number and a logged time which needs parsing
                        string strTest = grd[i, "Amount"].ToString();
                        // The piece between the first '(' and ')' is appended to "0.00", so a cell
                        // containing "(5)" contributes 0.005.
                        strVal = "0.00" + strTest.Split(new char[] { '(', ')' })[1];
                    }
                    else
                        strVal = grd[i, "Amount"].ToString();

                    if (strVal != string.Empty) total += Convert.ToDecimal(strVal);
                }


            }
            return total;
        }

        /// <summary>
        /// Recomputes the total box that belongs to the grid's name; a grid with any other name
        /// updates nothing.
        /// </summary>
        private void setTotalAmount(C1FlexGrid grd)
        {
            if (grd.Name.Equals("grdDebit"))
                txtDebitTotalAmount.Text = addTotalAmount(grd).ToString("N2");
            else if(grd.Name.Equals("grdCredit"))
                txtCreditTotalAmount.Text = addTotalAmount(grd).ToString("N2");
        }

        /// <summary>
        /// A failed parse leaves the decimal at 0, so invalid text comes back as "0".
        /// </summary>
        private string parseForValidInput(string inputStr)
        {
            decimal val;
            decimal.TryParse(inputStr,out val);
            return val.ToString();
        }

        /// <summary>
        /// Normalises raw cell text before it is evaluated by DataTable.Compute.
        /// </summary>
        private string formatValidInput(string inputStr)
        {
            // Text containing an underscore is replaced by "0.00" followed by the part between the
            // first '(' and ')'; otherwise every occurrence of the other checked character is
            // removed.
            if (inputStr.Contains("_"))
                inputStr = "0.00" + inputStr.Split(new char[] { '(', ')' })[1];
            else if (inputStr.Contains("س"))
                inputStr = inputStr.Replace("س","");
            return inputStr;
        }

        /// <summary>
        /// Blanks five columns in every row after row 0 of both grids without removing rows, then
        /// resets both totals. The idAccount column is not cleared.
        /// </summary>
        private void cleanGridFromvendor()
        {
            int rowCount = this.grdDebit.Rows.Count;

            for (int i = 1; i < rowCount; i++)
            {
                this.grdDebit[i, "Account #"] = string.Empty;
                this.grdDebit[i, "Description"] = string.Empty;
                this.grdDebit[i, "Amount"] = string.Empty;
                this.grdDebit[i, "Dept #"] = string.Empty;
                this.grdDebit[i, "idDept"] = string.Empty;
            }

            rowCount = this.grdCredit.Rows.Count;

            for (int i = 1; i < rowCount; i++)
            {
                this.grdCredit[i, "Account #"] = string.Empty;
                this.grdCredit[i, "Description"] = string.Empty;
                this.grdCredit[i, "Amount"] = string.Empty;
                this.grdCredit[i, "Dept #"] = string.Empty;
                this.grdCredit[i, "idDept"] = string.Empty;
            }

            this.txtCreditTotalAmount.Text = "0.00";
            this.txtDebitTotalAmount.Text = "0.00";
        }

        /// <summary>
        /// Loads the vendor's stored detail lines and writes them into the grids, debit lines first
        /// and then credit lines, each in stored order.
        /// </summary>
        private void fillGLGridsFromVendor(long id)
        {
            List<MainVendorDetailsTable> vds = this.glc.populateMainVendorDetails(id);
            this.clearGrid();
            List<MainVendorDetailsTable> dbt = vds.FindAll(cr => cr.credit == false);
            List<MainVendorDetailsTable> cdt = vds.FindAll(cr => cr.credit == true);
            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dp = null;

            // The counter i is the next grid row to write. Row 1 is reused, and a row is appended
            // only from the second written line onward.
            int i = 1;
            foreach (MainVendorDetailsTable vendorDetail in vds)
            {
                if(vendorDetail.credit==false)
                {
                    // With the retain box checked, no debit lines are written from the template.
                    if (!chkBoxRetainDebit.Checked)
                    {
                        coa = coas.Find(cof => cof.id.Equals(vendorDetail.chartOfAccountsId));
                        // Lines whose account id is missing from coas are skipped without
                        // advancing i, so no blank row is left behind.
                        if (coa != null)
                        {
                            if (i > 1) this.grdDebit.Rows.Add();
                            this.grdDebit[i, "Account #"] = coa.accountNumber.ToString();
                            this.grdDebit[i, "Description"] = coa.accountName.ToString();
                            this.grdDebit[i, "Amount"] = vendorDetail.amount.ToString("N2");
                            dp = depts.Find(dpr => dpr.id.Equals(vendorDetail.departmentID));
                            // The department cells are filled only when the department id is found
                            // in depts; otherwise those cells keep whatever the grid held.
                            if (dp != null)
                            {
                                this.grdDebit[i, "Dept #"] = dp.departmentID.ToString();
                                this.grdDebit[i, "idDept"] = vendorDetail.departmentID.ToString();
                            }
                            this.grdDebit[i, "idAccount"] = vendorDetail.chartOfAccountsId.ToString();
                            i++;
                        }
                    }
                }
            }

            // The total is taken from what the grid now holds, not from the template amounts, so
            // it also counts rows the template did not write.
            this.txtDebitTotalAmount.Text = addTotalAmount(this.grdDebit).ToString("N2");


            coa = null;
            // The counter restarts at 1 so the credit grid fills from its first row just as the
            // debit grid did.
            i = 1;
            foreach (MainVendorDetailsTable vendorDetail in vds)
            {
                if (vendorDetail.credit == true)
                {
                    if (!chkBoxRetainCredit.Checked)
                    {
                        coa = coas.Find(cof => cof.id.Equals(vendorDetail.chartOfAccountsId));
                        if (coa != null)
                        {
                            if (i > 1) this.grdCredit.Rows.Add();
                            this.grdCredit[i, "Account #"] = coa.accountNumber.ToString();
                            this.grdCredit[i, "Description"] = coa.accountName.ToString();
                            this.grdCredit[i, "Amount"] = vendorDetail.amount.ToString("N2");
                            dp = depts.Find(dpr => dpr.id.Equals(vendorDetail.departmentID));
                            if (dp != null)
                            {
                                this.grdCredit[i, "Dept #"] = dp.departmentID.ToString();
                                this.grdCredit[i, "idDept"] = vendorDetail.departmentID.ToString();
                            }
                            this.grdCredit[i, "idAccount"] = vendorDetail.chartOfAccountsId.ToString();
                            i++;
                        }
                    }
                }

            }

            // The credit total is recomputed from the grid the same way, so the two total boxes
            // can be compared right after a vendor is chosen.
            this.txtCreditTotalAmount.Text = addTotalAmount(this.grdCredit).ToString("N2");
        }
    }
}
