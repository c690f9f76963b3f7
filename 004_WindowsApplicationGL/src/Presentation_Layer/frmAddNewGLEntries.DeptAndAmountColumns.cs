/*
 * Handles entries in the account and amount columns of the credit and debit grids on the GL entry
 * form. When an account code is entered, the handlers call initCmbDept, look the code up in depts,
 * write its departmentID and id into the current row, and move the cursor on. An unknown code can
 * open frmAddNewDepartment and then be looked up again. Amount handlers evaluate the typed text as
 * an arithmetic expression, format the result according to glSetup.open5, refresh totals through
 * setTotalAmount, and move to the account column. On the credit grid, a credit sum equal to the
 * debit total sends focus to btnOk instead of opening another row.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1RibbonForm
    {
        /// <summary>
        /// On a match, this adds a row to the grid, fills the current row's account code and id,
        /// and selects the Amount cell of the row below; an unmatched code leaves the grid
        /// unchanged, with no prompt.
        /// </summary>
        private void deptColHandlerUsingMouse1(C1FlexGrid grd, string department)
        {
            // The lookup below searches depts right after initCmbDept, so it sees whatever list
            // that call leaves.
            initCmbDept();
            // Find returns the first entry whose departmentID equals the text exactly, using
            // case-sensitive string equality, or null when none does.
            MainDepartmentsTable dept = depts.Find(delegate (MainDepartmentsTable dpt)
            { return dpt.departmentID == department; });
            if (dept != null)
            {
                grd.Rows.Add();
                grd[grd.Row, "Account #"] = dept.departmentID;
                grd[grd.Row, "idAccount"] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
            }
        }

        /// <summary>
        /// Has three outcomes: an empty code clears the cell, a known code fills it, and an unknown
        /// code prompts to create a department. Each outcome then runs the same tail. On the credit
        /// grid that tail compares the sums; on any other grid it ensures a single new row and
        /// moves to the next Amount cell.
        /// </summary>
        private void deptColHandler(C1FlexGrid grd, string department)
        {
            // decDebitTotal is overwritten by each TryParse below; the zero start only matters if
            // parsing never runs.
            decimal decSumCredit = 0;
            decimal decDebitTotal = 0;

            initCmbDept();
            if (department == string.Empty)
            {
               
                // Only the account text is cleared; a previously stored idAccount in this row is
                // left as it was.
                grd[grd.Row, "Account #"] = string.Empty;

                

                // The grid is identified by its control Name, so any grid not named exactly
                // "grdCredit" takes the debit path.
                if (grd.Name.Equals("grdCredit") == true)
                {
                    // The credit sum is taken from the grdCredit field itself, not from the grd
                    // parameter.
                    decSumCredit = addTotalAmount(grdCredit);

                    // This is an exact decimal comparison, so 100.00 against 99.999 counts as
                    // unbalanced. An empty or non-numeric debit total box also counts as
                    // unbalanced.
                    if (decimal.TryParse(txtDebitTotalAmount.Text, out decDebitTotal) && decSumCredit == decDebitTotal)//All balanced, go to btnOk directly
                    {
                        // Balanced entry: the cursor leaves the grid for btnOk and no new credit
                        // row is prepared.
                        btnOk.Focus();

                    }
                    else
                    {
                        EnsureSingleNewRowCredit();   //Ensure that only single new row is available
                        grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                    }
               
                }
                else
                {
                  
                    // The debit grid never checks the balance; it always prepares a row and moves
                    // to the next Amount cell.
                    EnsureSingleNewRowDebit();   //Ensure that only single new row is available
                    grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                }
               
                
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(delegate (MainDepartmentsTable dpt)
                                                     { return dpt.departmentID == department; });
                if (dept != null)
                {
                    // The code shown is the stored departmentID, and idAccount receives the
                    // department's id for later use by the row.
                    grd[grd.Row, "Account #"] = dept.departmentID;
                    grd[grd.Row, "idAccount"] = dept.id;


                    if (grd.Name.Equals("grdCredit") == true)
                    {
                        decSumCredit = addTotalAmount(grdCredit);

                        if (decimal.TryParse(txtDebitTotalAmount.Text, out decDebitTotal) && decSumCredit == decDebitTotal)//All balanced, go to btnOk directly
                        {
                            btnOk.Focus();

                        }
                        else
                        {
                            EnsureSingleNewRowCredit();   //Ensure that only single new row is available
                            grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                        }

                    }
                    else
                    {

                        EnsureSingleNewRowDebit();   //Ensure that only single new row is available
                        grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                    }
                 
                }
                else
                {
                    // Reached only when a non-empty code matches no entry in depts.
                    DialogResult result = MessageBox.Show("Account not found. Do you want to add new one at this moment ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (result == DialogResult.Yes)
                    {
                        // The new-department form is seeded from cmbDept.Text, not from the
                        // department argument.
                        frmAddNewDepartment frm = new frmAddNewDepartment(cmbDept.Text);
                        frm.VisualStyle = VeltaTec.visualStyle;
                        DialogResult result2 = frm.ShowDialog();
                        if (result2 == DialogResult.OK)
                        {
                            // After the dialog returns OK, the list is rebuilt and searched again
                            // with the original typed code. If the saved department has a
                            // different code, dept1 is null, and the row and cursor stay as they
                            // are.
                            initCmbDept();
                            MainDepartmentsTable dept1 = depts.Find(delegate (MainDepartmentsTable dpt)
                                                      { return dpt.departmentID == department; });
                            if (dept1 != null)
                            {
                                grd[grd.Row, "Account #"] = dept1.departmentID;
                                grd[grd.Row, "idAccount"] = dept1.id;


                                if (grd.Name.Equals("grdCredit") == true)
                                {
                                    decSumCredit = addTotalAmount(grdCredit);

                                    if (decimal.TryParse(txtDebitTotalAmount.Text, out decDebitTotal) && decSumCredit == decDebitTotal)//All balanced, go to btnOk directly
                                    {
                                        btnOk.Focus();

                                    }
                                    else
                                    {
                                        EnsureSingleNewRowCredit();   //Ensure that only single new row is available
                                        grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                                    }

                                   
                                }
                                else
                                {
                               
                                    EnsureSingleNewRowDebit();  //Ensure that only single new row is available
                                    grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                                }
                            }
                        }
                        else
                        {
                            // Cancelling the dialog is treated like an empty entry: the code is
                            // cleared and the usual tail runs.
                            grd[grd.Row, "Account #"] = string.Empty;


                            if (grd.Name.Equals("grdCredit") == true)
                            {
                                decSumCredit = addTotalAmount(grdCredit);

                                if (decimal.TryParse(txtDebitTotalAmount.Text, out decDebitTotal) && decSumCredit == decDebitTotal)//All balanced, go to btnOk directly
                                {
                                    btnOk.Focus();

                                }
                                else
                                {
                                    EnsureSingleNewRowCredit();   //Ensure that only single new row is available
                                    grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                                }

                            }
                            else
                            {

                                EnsureSingleNewRowDebit();   //Ensure that only single new row is available
                                grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                            }
                        }
                    }
                    else
                    {
                        // Declining the prompt also clears the code and continues as for an empty
                        // entry.
                        grd[grd.Row, "Account #"] = string.Empty;

                        if (grd.Name.Equals("grdCredit") == true)
                        {
                            decSumCredit = addTotalAmount(grdCredit);

                            if (decimal.TryParse(txtDebitTotalAmount.Text, out decDebitTotal) && decSumCredit == decDebitTotal)//All balanced, go to btnOk directly
                            {
                                btnOk.Focus();

                            }
                            else
                            {
                                EnsureSingleNewRowCredit();   //Ensure that only single new row is available
                                grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                            }

                        }
                        else
                        {

                            EnsureSingleNewRowDebit();   //Ensure that only single new row is available
                            grd.Select(grd.Row + 1, grd.Cols["Amount"].Index);
                        }
                    }
                }
            }
         }

        /// <summary>
        /// A simpler variant with no balance check. It always moves to the idAccount column of the
        /// next row, and it adds a row only for an empty code.
        /// </summary>
        private void deptColHandler1(C1FlexGrid grd, string department)
        {
            initCmbDept();
            if (department == string.Empty)
            {
                grd[grd.Row, "Account #"] = string.Empty;
                // Count equal to Row + 1 means the cursor is on the last row. For example, with 3
                // rows and Row 2, a fourth row is added, so the selection below has a row to land
                // on.
                if (grd.Rows.Count == grd.Row + 1) grd.Rows.Add();
                grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(delegate (MainDepartmentsTable dpt)
                                                     { return dpt.departmentID == department; });
                if (dept != null)
                {
                    grd[grd.Row, "Account #"] = dept.departmentID;
                    grd[grd.Row, "idAccount"] = dept.id;
                    // A known code does not add a row, so on the last row the target of Row + 1 is
                    // not created here.
                    grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                }
                else
                {
                    // If the user answers Yes but the dialog returns OK and the code is still not
                    // found, nothing in the row changes.
                    DialogResult result = MessageBox.Show("Department not found. Do you want to add new one at this moment ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (result == DialogResult.Yes)
                    {
                        frmAddNewDepartment frm = new frmAddNewDepartment(cmbDept.Text);
                        frm.VisualStyle = VeltaTec.visualStyle;
                        DialogResult result2 = frm.ShowDialog();
                        if (result2 == DialogResult.OK)
                        {
                            initCmbDept();
                            MainDepartmentsTable dept1 = depts.Find(delegate (MainDepartmentsTable dpt)
                                                      { return dpt.departmentID == department; });
                            if (dept1 != null)
                            {
                                grd[grd.Row, "Account #"] = dept1.departmentID;
                                grd[grd.Row, "idAccount"] = dept1.id;
                                grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                            }
                        }
                        else
                        {
                            grd[grd.Row, "Account #"] = string.Empty;
                            grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                        }
                    }
                    else
                    {
                        grd[grd.Row, "Account #"] = string.Empty;
                        grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                    }
                }
            }
        }

        /// <summary>
        /// Under automated decimal entry, a whole number is read as cents. For example, 1234
        /// becomes "12.34" and 7 becomes ".07", because the custom ".00" format prints no leading
        /// zero. A value that already has a fractional part is formatted with N2.
        /// </summary>
        private string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            string strAmount = string.Empty;
            // A decimal keeps its scale, so 5.00 prints as "5.00" and takes the N2 branch rather
            // than being divided by 100.
            string numberToString = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);

            decimal x = 0;

            // The check uses the invariant-culture string, so the separator is always ".".
            if (numberToString.Contains(".") == true)
            {
                // N2 uses the current culture, so group separators may appear; for example, 1234.5
                // can become "1,234.50".
                strAmount = amount.ToString("N2");
            }
            else
            {
                // Decimal division is exact here, so 1234 / 100 gives 12.34 with no rounding
                // error.
                x = amount / 100;
                strAmount = x.ToString(".00");
            }

            return strAmount;

        }

        /// <summary>
        /// Evaluates the current Amount cell as an expression. A cell value that is not a string
        /// makes text null, and the method then does nothing.
        /// </summary>
        private void AmountColHandler(C1FlexGrid grd)
        {
            DataTable dt = new DataTable();
            string text = grd[grd.Row, grd.Col] as string;
            if (text!=null)
              { 
                  // An empty cell or "0" is not evaluated; on the credit grid it instead asks for
                  // the amount that balances the entry.
                  if (text != "" && text != "0")
                  {
                      text = formatValidInput(text);

                    object result ;
              

                      try
                      {
                          // DataTable.Compute evaluates the text as an expression; for example,
                          // "100+25*2" yields 150. A malformed expression throws and is caught
                          // below.
                          result = dt.Compute(text, string.Empty);
                      }
                      catch (Exception)
                      {
                          // On a bad expression, the cursor returns to this row's Amount cell, and
                          // totals and navigation are skipped.
                          MessageBox.Show("Eror entry !", "AME", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        grd.Focus();
                          grd.Select(grd.Row, grd.Cols["Amount"].Index);
                          return;
                      }

                      // With open5 set to "Yes", the result goes through automated decimal entry,
                      // so 1250 is stored as "12.50". Otherwise "F" prints fixed-point text with
                      // the current culture's default number of decimal digits and no group
                      // separators.
                      if (glSetup.open5 == "Yes")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(decimal.Parse(parseForValidInput(result.ToString())));
                      else
                        grd[grd.Row, grd.Col] = decimal.Parse(parseForValidInput(result.ToString())).ToString("F");

                      text = string.Empty;
                      // Totals are refreshed only after the cell holds the formatted result.
                      setTotalAmount(grd);
                  }
                  else
                  {

                      // On the credit grid, a blank or "0" is filled with the debit total minus
                      // the credit sum. For example, a debit total of 500.00 and credits of 300.00
                      // give 200.00.
                      if (grd.Name.Equals("grdCredit") == true)
                      {
                          if (text.Equals(string.Empty) || (text.Equals("0")))
                          {
                              // Only a non-empty debit total is used, and it is read with
                              // decimal.Parse in the current culture.
                              if (txtDebitTotalAmount.Text != string.Empty)
                              {
                                  grd[grd.Row, grd.Col] = (decimal.Parse(txtDebitTotalAmount.Text) - addTotalAmount(grdCredit)).ToString("F");
                              }
                              setTotalAmount(grd);
                          }
                      }
                  }
                  // With no departments loaded, the cursor moves to idAccount on the next row;
                  // otherwise it stays on this row's Account # column for the code entry.
                  initCmbDept();
                  if (depts.Count == 0)
                      grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                  else
                      grd.Select(grd.Row, grd.Cols["Account #"].Index);
              }
        }
        /// <summary>
        /// Follows the same steps as AmountColHandler. The differences are that non-automated
        /// results and the balancing remainder are formatted with N2, and that totals are refreshed
        /// through setTotalAmount.
        /// </summary>
        private void amountColHandlerOri(C1FlexGrid grd)
        {
            DataTable dt = new DataTable();
            string text = grd[grd.Row, grd.Col] as string;

            if (text != null)
            {
                if (text != "" && text != "0")
                {
                    text = formatValidInput(text);
                    object result;
                    try
                    {
                        result = dt.Compute(text, string.Empty);
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("Eror entry !", "AME", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["Amount"].Index);
                        return;
                    }
                    // N2 adds culture group separators, so 1234.5 is stored as "1,234.50" here but
                    // as "1234.50" in AmountColHandler.
                    if (glSetup.open5 == "Yes")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(decimal.Parse(parseForValidInput(result.ToString())));
                    else
                        grd[grd.Row, grd.Col] = decimal.Parse(parseForValidInput(result.ToString())).ToString("N2");
                    text = string.Empty;
                    setTotalAmount(grd);
                }
                else
                {
                    if (grd.Name.Equals("grdCredit") == true)
                    {
                        if (text.Equals(string.Empty) || (text.Equals("0")))
                        {
                            if (txtDebitTotalAmount.Text != string.Empty)
                            {
                                // The remainder is computed as in AmountColHandler, but stored
                                // with N2 formatting.
                                grd[grd.Row, grd.Col] = (decimal.Parse(txtDebitTotalAmount.Text) - addTotalAmount(grdCredit)).ToString("N2");
                            }
                            setTotalAmount(grd);
                        }
                    }
                }
                // Navigation after the amount depends on depts as in AmountColHandler: the next
                // row's idAccount when the list is empty, otherwise this row's Account # cell.
                initCmbDept();
                if (depts.Count == 0)
                    grd.Select(grd.Row + 1, grd.Cols["idAccount"].Index);
                else
                    grd.Select(grd.Row, grd.Cols["Account #"].Index);
            }
        }
    }
}
