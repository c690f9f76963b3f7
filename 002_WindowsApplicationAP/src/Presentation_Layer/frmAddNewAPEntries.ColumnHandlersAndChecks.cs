#region === Using Directives ===
using C1.C1Pdf;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using System;
using System.Data;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using WELSANOR;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1List;
using ErikEJ.SqlCe;
#endregion
namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAPEntries : C1RibbonForm
    {
        #region ------
        /// <summary>
        /// Handles the account name column in the grid layout where name, number and id sit in
        /// columns 4, 5 and 8; unknown names are rejected with an error rather than offered for
        /// adding.
        /// </summary>
        private void accountNameColHandler(C1FlexGrid grd, string acctName)
        {
            // An empty name is ignored so that leaving the cell blank raises no message.
            if (acctName == string.Empty) return;
            //get the id of account using its name from list
            ChartOfAccounts coa = coas.Find(delegate (ChartOfAccounts x)
            {
                return x.accountName == acctName;
            });

            if (coa != null)
            {
                grd[grd.Row, 4] = coa.accountName;
                grd[grd.Row, 5] = coa.accountNumber;
                grd[grd.Row, 8] = coa.id;
                grd.Select(grd.Row, grd.Cols[1].Index);
            }
            else
            {
                MessageBox.Show("This cell has invalid account code!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Focus returns to column 5 of the same row so the user can correct the entry.
                grd.Select(grd.Row, grd.Cols[5].Index);
            }
        }
        /// <summary>
        /// handles accountname col in grid entry and focus to next cell if found otherwise
        /// offers to add the account
        /// </summary>
        /// <param name="grd"></param>
        /// <param name="acctName"></param>
        private void AccountNameColHandler(C1FlexGrid grd, string acctName)
        {
            if (acctName == string.Empty) return;
            //get the id of account using its name from list
            ChartOfAccounts coa = coas.Find(delegate (ChartOfAccounts x)
            {
                return x.accountName == acctName;
            });

            if (coa != null)
            {
                // Columns 0, 1 and 4 hold name, number and id in this layout; column 4 keeps the
                // id that saving relies on.
                grd[grd.Row, 0] = coa.accountName;
                grd[grd.Row, 1] = coa.accountNumber;
                grd[grd.Row, 4] = coa.id;
                grd.Select(grd.Row, grd.Cols[2].Index);
            }
            else
            {
                DialogResult dr = MessageBox.Show("This account is not in the list, do you want to enter now!", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (dr == DialogResult.Yes)
                {
                    frmAddNewAccount addNewAcct = new frmAddNewAccount(0, "67", "", cmbDescription.Text);
                    addNewAcct.VisualStyle = APGlobalVariables.visualStyle;
                    DialogResult dr1 = addNewAcct.ShowDialog();
                    if (dr1 == DialogResult.OK)
                    {
                        // The account list is reloaded so the lookup below can see the account
                        // just added; if the new account was saved under a different name the
                        // search finds nothing and the row is left as it was.
                        initCmbAccounts();
                        //relocate the account and display its data in the grid
                        ChartOfAccounts coanew = coas.Find(delegate (ChartOfAccounts x)
                        {
                            return x.accountName == acctName;
                        });
                        if (coanew != null)
                        {
                            grd[grd.Row, 1] = coanew.accountNumber;
                            grd[grd.Row, 0] = coanew.accountName;
                            grd[grd.Row, 4] = coanew.id;
                            grd.Select(grd.Row, grd.Cols[2].Index);
                        }
                    }
                }
                else
                {
                    // Declining clears the account combo and sends focus back to the name column
                    // so the row cannot move on with an unknown account.
                    cmbAccounts.Text = string.Empty;
                    grd[grd.Row, 0] = string.Empty;
                    grd[grd.Row, 1] = string.Empty;
                    grd[grd.Row, 4] = string.Empty;
                    grd.Select(grd.Row, grd.Cols[0].Index);
                }
            }
        }

        /// <summary>
        /// Handles the department column in the 0-4 layout: column 2 takes the department code,
        /// column 3 its id, and focus always moves to the first column of the next row.
        /// </summary>
        private void DeptColHandler(C1FlexGrid grd, string department)
        {
            // The department list is refreshed before every lookup so departments added elsewhere
            // are found.
            initCmbDept();
            // A blank department is allowed; the code cell is cleared and entry continues on the
            // next row.
            if (department == string.Empty)
            {
                grd[grd.Row, 2] = string.Empty;
                grd.Select(grd.Row + 1, grd.Cols[0].Index);
            }
            else
            {
                //get the id of department using its name from list
                MainDepartments dept = depts.Find(delegate(MainDepartments x)
                {
                    return x.departmentID == department;
                });

                if (dept != null)
                {
                    grd[grd.Row, 2] = dept.departmentID;
                    grd[grd.Row, 3] = dept.id;
                    grd.Select(grd.Row + 1, grd.Cols[0].Index);
                }
                else
                {
                    DialogResult dr = MessageBox.Show("This department is not in the list, do you want to enter now!", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (dr == DialogResult.Yes)
                    {
                        frmAddNewDepartment addNewDept = new frmAddNewDepartment(cmbDept.Text);
                        addNewDept.VisualStyle = APGlobalVariables.visualStyle;
                        DialogResult dr1 = addNewDept.ShowDialog();
                        if (dr1 == DialogResult.OK)
                        {
                            // The list is reloaded after the dialog so the new department can be
                            // found by the same code the user typed.
                            initCmbDept();
                            //relocate the department and display its data in the grid
                            MainDepartments deptNew = depts.Find(delegate (MainDepartments x)
                            {
                                return x.departmentID == department;
                            });

                            if (deptNew != null)
                            {
                                grd[grd.Row, 2] = deptNew.departmentID;
                                grd[grd.Row, 3] = deptNew.id;
                                grd.Select(grd.Row + 1, grd.Cols[0].Index);
                            }
                        }
                        else
                        {
                            // When adding is cancelled or declined the code cell is cleared rather
                            // than left holding an unknown department.
                            grd[grd.Row, 2] = string.Empty;
                            grd.Select(grd.Row + 1, grd.Cols[0].Index);
                        }
                    }
                    else
                    {
                        grd[grd.Row, 2] = string.Empty;
                        grd.Select(grd.Row + 1, grd.Cols[0].Index);
                    }
                }
            }
        }//end of column handler   

       
        /// <summary>
        /// handles department col in grid entry and focus to next cell if found otherwise
        /// shows an error
        /// </summary>
        /// <param name="grd"></param>
        /// <param name="department"></param>
        private void deptColHandler(C1FlexGrid grd, string department)
        {
            // Same handling for the 4-8 layout, where the department code and id sit in columns 6
            // and 7 and an unknown code is refused with an error instead of being offered for
            // adding.
            if (department == string.Empty)
            {
                grd[grd.Row, 6] = string.Empty;
                grd.Select(grd.Row + 1, grd.Cols[4].Index);
            }
            else
            {
                //get the id of department using its name from list
                MainDepartments dept = depts.Find(delegate (MainDepartments x)
                {
                    return x.departmentID == department;
                });

                if (dept != null)
                {
                    grd[grd.Row, 6] = dept.departmentID;
                    grd[grd.Row, 7] = dept.id;
                    grd.Select(grd.Row + 1, grd.Cols[4].Index);
                }
                else
                {
                    MessageBox.Show("This cell has invalid department!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    grd.Select(grd.Row, grd.Cols[4].Index);
                }
            }
        }

        /// <summary>
        /// Evaluates the amount typed in the current cell as an arithmetic expression, writes back
        /// the formatted result and refreshes the total; a null or empty cell is left untouched.
        /// </summary>
        private void amountColHandler(C1FlexGrid grd)
        {
            DataTable dtTable = new DataTable();
            var columnValue = grd[grd.Row, grd.Col] as string;
            if(columnValue != null)
            {
                if(columnValue != "")
                {
                    // The raw cell text is normalised before it reaches Compute, which only
                    // understands expression syntax.
                    columnValue = formatValidInput(columnValue);

                    object value;
                    try
                    {
                        // DataTable.Compute evaluates the text as a column expression, so entries
                        // like "100+25*2" give 150; any syntax error or unknown name throws and is
                        // reported below as an invalid amount.
                        value = dtTable.Compute(columnValue, "");
                    }
                    catch(Exception)
                    {
                        MessageBox.Show("Invalid amount in the field", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols[5].Index);
                        return;
                    }
                    // Compute returns an object whose text form may carry characters Decimal.Parse
                    // rejects, so it passes through parseForValidInput first; a value that still
                    // cannot be parsed throws here, outside the try block.
                    decimal amount = Decimal.Parse(parseForValidInput(value.ToString()));
                    // The "###,###,###,###.##" pattern groups thousands and keeps at most two
                    // decimals, so 1234567.891 shows as "1,234,567.89"; a zero amount shows as an
                    // empty string because every digit is optional.
                    grd[grd.Row, grd.Col] = amount.ToString("###,###,###,###.##");
                    columnValue = string.Empty;
                    // The total is recomputed after the cell holds its formatted value, so it
                    // always reflects the evaluated amount and not the typed expression.
                    setTxtTotalAmount(grd);
                   

                    // adjust balance and set focus to the next row
                     if (depts.Count == 0) grd.Select(grd.Row + 1, grd.Cols[0].Index);
                     else grd.Select(grd.Row, grd.Cols[2].Index);
                }
            }
        }

        #region ------- (v8_19) validation methods --------
        /// <summary>
        /// validates the vendor before add new invoice to database
        /// 1) validates the vendor codes empty or not
        /// if empty shows error
        /// 2) validates the vendor code and name is a valid vendor in db
        /// or shows error with invalid vendor name
        /// </summary>
        /// <returns></returns>
        private bool isCmbVendorEmpty()
        {
            // Only fails when both code and name are empty; either one alone is enough to pass
            // this check.
            if (cmbVendorCode.Text.Equals(string.Empty) && cmbVendorName.Text.Equals(string.Empty))
            {
                MessageBox.Show("Please enter a valid vendor or click Ledger to add a new vendor!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                cmbVendorCode.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// Returns true when a vendor code is entered but either matches no loaded vendor or
        /// matches one whose name differs from the name combo; an empty code is not checked here
        /// and is left to isCmbVendorEmpty.
        /// </summary>
        private bool isCmbVendorInValid()
        {
            if (cmbVendorCode.Text != string.Empty)
            {
                MainVendor vendor = vendors.Find(delegate (MainVendor x)
                {
                    return x.vendorID == cmbVendorCode.Text;
                });

                if (vendor != null)
                {
                    if (vendor.vendorName != cmbVendorName.Text)
                    {
                        MessageBox.Show("Please enter a valid vendor or click Ledger button to add a new vendor!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        cmbVendorCode.Focus();
                        return true;
                    }
                }

                if (vendor == null)
                {
                    MessageBox.Show("Please enter a valid vendor or click Ledger button to add a new vendor!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    cmbVendorCode.Focus();
                    return true;
                }
            }
            return false;
        }//end of method vendorInValid

        /// <summary>
        /// validation method if the input field is empty
        /// </summary>
        /// <param name="date">input field text property</param>
        /// <returns></returns>
        private bool isDateEmpty(C1DateEdit date)
        {
            if (date.Text == string.Empty)
            {
                MessageBox.Show("Please enter a valid date!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                date.Focus();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// checks empty record row in grid entry whether row is empty or not
        /// meaning any varible in the row filled then its not empty,whereather than 
        /// its empty
        /// </summary>
        /// <param name="row">recieves row in integer</param>
        /// <param name="grd">the object of grid control</param>
        /// <returns></returns>
        private bool isThisRowEmpty(int row, C1FlexGrid grd)
        {
            bool isEmpty = false;
            // Only columns 0 to 2 are inspected; a row with data solely in later columns counts as
            // empty.
            for (int i = 0; i < 3; i++)
            {
                // A row is empty only if all three cells are null or "", and the loop stops at the
                // first filled cell.
                if (grd[row, i] == null || grd[row, i].Equals(""))
                {
                    isEmpty = true;
                }
                else
                {
                    isEmpty = false;
                    break;
                }
            }
            return isEmpty;
        }//end of checking first row

        /// <summary>
        /// checks row/col from the grid entry whether its empty or not
        /// as this method is used in the middle of entry
        /// to display the required warning if a row or col has empty value 
        /// </summary>
        /// <param name="grd">grid entry object</param>
        /// <param name="row">current row</param>
        /// <returns></returns>
        private string checkRowCol(C1FlexGrid grd, int row)
        {
            string strValue = string.Empty;
            // The account cell is checked before the department cell, so a row missing both
            // reports the account first. A company without departments enters lines without one
            // (the amount column then moves on to the next row).
            if (grd[row, 4] == null || grd[row, 4].Equals(""))
            {
                strValue = "acctName";
            }
            else if (depts.Count != 0 && (grd[row, 2] == null || grd[row, 2].Equals("")))
            {
                strValue = "department";
            }
            return strValue;
        }//end of method

        /// <summary>
        /// test the returned row/col string from the checkrowCol method
        /// to perform a task for empty value cell
        /// </summary>
        /// <param name="grd">grid entry Control object</param>
        /// <param name="row">the pass row</param>
        /// <param name="cellInfo">the cell value which is either acctName or department</param>
        /// <returns></returns>
        private bool displayGrdMessage(C1FlexGrid grd, int row, string cellInfo)
        {
            bool isErr = false;
            // cellInfo must be one of the two strings produced by checkRowCol; any other value,
            // including empty, returns false with no message.
            if (cellInfo.Equals("acctName"))
            {
                MessageBox.Show("Please enter a valid account name in the grid!");
                grd.Focus();
                grd.Select(row, grd.Cols[4].Index);
                return isErr = true;
            }
            else if (cellInfo.Equals("department"))
            {
                MessageBox.Show("Please enter a valid department name in the grid!");
                grd.Focus();
                grd.Select(row, grd.Cols[2].Index);
                return isErr = true;
            }
            return isErr;
        }
        /*
        validation method to check the first row of the grid, because if first row is empty
        then dont store data, display the message
        */
        private bool isGridCellsEmpty(C1FlexGrid grd)
        {
            bool isEnc = false;
            string cellInfo = string.Empty;
            // Row 0 is the header, so data rows start at 1.
            for (int irow = 1; irow < grd.Rows.Count; irow++) // row 0 is the header row
            {
                if (isThisRowEmpty(irow, grd))
                {
                    // Only an empty first row stops the save; empty rows further down are skipped,
                    // so gaps between filled rows are allowed.
                    if (irow == 1)
                    {
                        MessageBox.Show("Onetime to click Save to add a new vendor in ledger!");
                        grd.Focus();
                        grd.Select(irow, grd.Cols[4].Index);
                        return true;
                    }
                }
                else /*if row is not empty then check the middle rows 
                     also this will check rows if it has baterflying row, means 
                     first row is not empty but the last row is empty or row is skipped */
                {
                    // A filled row must have both an account and a department; the first
                    // incomplete row shows its message and ends the scan.
                    cellInfo = checkRowCol(grd, irow);
                    if (!cellInfo.Equals(string.Empty))
                    {
                        isEnc = displayGrdMessage(grd, irow, cellInfo);
                        break;
                    }
                }
            }
            return isEnc;
        }
        #endregion ----- (v8_19) validation controls ends here -----
        #endregion ----- mine -----
    }//end of class
}//end of name space
