/*
 * Binds the form's lookup combos to vendor, journal, chart-of-accounts and department lists
 * fetched through glc, hides unwanted columns, and sizes each dropdown to the widest text measured
 * in its visible columns. It also registers two named background styles on the debit and credit
 * grids and swaps them as the grid cursor enters and leaves a cell, and tints text, date and combo
 * editors while they have focus. Small helpers normalise numeric input, check the date box, name
 * the first blank required grid column, and test whether a row's first three columns are blank.
 * initCmbAccounts must run before initCmbDescriptions, which sorts the coas list the former fills.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLRecurringEntries : C1RibbonForm
    {
        /// <summary>
        /// Fetches vendors, sorts them by vendorID and binds them; the shared vendors field is
        /// overwritten again by initCmbVendorName, so it ends up holding whichever list was loaded
        /// last.
        /// </summary>
        private void initCmbVendorCode()
        {
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(itm => itm.vendorID).ToList();
            cmbVendorCode.DataSource = vendors;

            cmbVendorCode.BackColor = Color.White;

            // Hides the listed vendor fields in the first split; any field not listed here stays
            // visible in the dropdown.
            cmbVendorCode.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.vendorName].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.addressInfoId].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.comments].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.federalId].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.type1099].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.boxNumber1099].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.vendorAccountNumber].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.paymentTerms].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.discountPercentage].Visible = false;
            cmbVendorCode.ValueMember = Constants.vendorCode;
            cmbVendorCode.DisplayMember = Constants.vendorCode;

            cmbVendorCode.ColumnHeaders = false;
            cmbVendorCode.ExtendRightColumn = true;

            // Widths are measured from the rows already bound, so this must follow the DataSource
            // assignment; the dropdown is as wide as the code and name columns together.
            int w1 = getDropDownWidthCol1(cmbVendorCode, Constants.vendorCode);
            int w2 = getDropDownWidthCol2(cmbVendorCode, Constants.vendorName);

            cmbVendorCode.Splits[0].DisplayColumns[Constants.vendorCode].Width = w1;
            cmbVendorCode.Splits[0].DisplayColumns[Constants.vendorName].Width = w2;
            cmbVendorCode.DropDownWidth = w1 + w2;
        }

        /// <summary>
        /// Refetches vendors sorted by name; when the list is empty nothing is bound or configured,
        /// and the combo keeps whatever state it had before.
        /// </summary>
        private void initCmbVendorName()
        {
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(itm => itm.vendorName).ToList();
            if (vendors.Count == 0)
            {
            }
            else
            {
                cmbVendorName.DataSource = vendors;

                cmbVendorName.BackColor = Color.White;

                cmbVendorName.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.vendorCode].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.addressInfoId].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.comments].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.federalId].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.type1099].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.boxNumber1099].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.vendorAccountNumber].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.paymentTerms].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.discountPercentage].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns[Constants.daysForDiscount].Visible = false;
                cmbVendorName.ValueMember = Constants.vendorName;
                cmbVendorName.DisplayMember = Constants.vendorName;

                cmbVendorName.ColumnHeaders = false;
                cmbVendorName.ExtendRightColumn = true;

                // Measures the vendorName column of cmbVendorCode rather than this combo, so the
                // result depends on what cmbVendorCode is bound to when this runs.
                int w2 = getDropDownWidthCol2(cmbVendorCode, Constants.vendorName);
                cmbVendorName.Splits[0].DisplayColumns[Constants.vendorName].Width = w2;
                // Only the name column is shown here, so the dropdown width is that single
                // column's width.
                cmbVendorName.DropDownWidth = w2;
            }
        }

        /// <summary>
        /// Binds the journal list with the code as both value and display text, while the name
        /// column stays visible beside it in the dropdown.
        /// </summary>
        private void initCmbJournal()
        {
            journals = glc.populateJournal();
            cmbJournal.DataSource = journals;
            cmbJournal.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
            cmbJournal.ValueMember = Constants.journalCode;
            cmbJournal.DisplayMember = Constants.journalCode;

            cmbJournal.ColumnHeaders = false;
            cmbJournal.ExtendRightColumn = true;

            int w1 = getDropDownWidthCol1(cmbJournal, Constants.journalCode);
            int w2 = getDropDownWidthCol2(cmbJournal, Constants.journalName);
            cmbJournal.Splits[0].DisplayColumns[Constants.journalCode].Width = w1;
            cmbJournal.Splits[0].DisplayColumns[Constants.journalName].Width = w2;
            cmbJournal.DropDownWidth = w1 + w2;
        }

        /// <summary>
        /// Loads the chart of accounts into the coas field, which initCmbDescriptions later reads
        /// and sorts.
        /// </summary>
        private void initCmbAccounts()
        {
            coas = glc.populateChartOfAccounts();
            cmbAccounts.DataSource = coas;

            cmbAccounts.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns[Constants.groupId].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns[Constants.accountActive].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns[Constants.accountCashFlow].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns[Constants.accountConsolidateThru].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns[Constants.acctName].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbAccounts.ValueMember = Constants.acctNumber;
            cmbAccounts.DisplayMember = Constants.acctNumber;

            cmbAccounts.ColumnHeaders = false;
            cmbAccounts.ExtendRightColumn = true;

            int w1 = getDropDownWidthCol1(cmbAccounts, Constants.acctNumber);
            int w2 = getDropDownWidthCol2(cmbAccounts, Constants.acctName);
            cmbAccounts.Splits[0].DisplayColumns[Constants.acctNumber].Width = w1;
            cmbAccounts.Splits[0].DisplayColumns[Constants.acctName].Width = w2;
            cmbAccounts.DropDownWidth = w1 + w2;

            // Scrolls the dropdown list according to the stored cmbAccountCurrentPosition value.
            cmbAccounts.ScrollCtl(0, cmbAccountCurrentPosition);
        }

        private void initCmbDescriptions()
        {
            // The empty list is replaced at once by the sorted copy; if coas is still null,
            // OrderBy throws ArgumentNullException.
            coasAcctName = new List<ChartOfAccountsTable>();
            // Sorting into a new list leaves coas, and so the accounts combo, in its original
            // order, though both lists refer to the same row objects.
            coasAcctName = coas.OrderBy(itm => itm.accountName).ToList();
            cmbDescription.DataSource = coasAcctName;
            cmbDescription.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.accountType].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.groupId].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.accountActive].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.accountCashFlow].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.accountConsolidateThru].Visible = false;
            cmbDescription.Splits[0].DisplayColumns[Constants.acctName].Style.HorizontalAlignment = AlignHorzEnum.General;
            // Account name is both value and display text, so this combo's value is the name, not
            // the number.
            cmbDescription.ValueMember = Constants.acctName;
            cmbDescription.DisplayMember = Constants.acctName;
            cmbDescription.ColumnHeaders = false;
            cmbDescription.ExtendRightColumn = true;

            int w2 = getDropDownWidthCol2(cmbDescription, Constants.acctName);
            cmbDescription.Splits[0].DisplayColumns[Constants.acctName].Width = w2;
            cmbDescription.DropDownWidth = w2;
        }

        /// <summary>
        /// Fetches departments and drops the "9999" entry before binding.
        /// </summary>
        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns[Constants.entryNum].Visible = false;
            cmbDept.Splits[0].DisplayColumns[Constants.deptDesc].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbDept.ValueMember = Constants.DeptNum;
            cmbDept.DisplayMember = Constants.DeptNum;

            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            int w1 = getDropDownWidthCol1(cmbDept, Constants.DeptNum);
            int w2 = getDropDownWidthCol2(cmbDept, Constants.deptDesc);
            cmbDept.Splits[0].DisplayColumns[Constants.DeptNum].Width = w1;
            cmbDept.Splits[0].DisplayColumns[Constants.deptDesc].Width = w2;
            cmbDept.DropDownWidth = w1 + w2;
        }

        /// <summary>
        /// Measures each item's text in the given column with the combo's font, keeps the widest,
        /// starting from a floor of 20 pixels, then adds the system vertical scrollbar width.
        /// Example: texts measuring 35, 48 and 12 give 48 plus the scrollbar width; an empty list
        /// gives 20 plus the scrollbar width.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, String colName)
        {
            String cstrItemSource = String.Empty;
            Int32 intColWidth = 20;
            Int32 intSpaceWidth = 0;
            Int32 i = 0;
            String temp;
            for (i = 0; i < cmb.ListCount; i++)
            {
                temp = cmb.GetItemText(i, colName);
                intSpaceWidth = TextRenderer.MeasureText(temp, cmb.Font).Width;
                if (intSpaceWidth > intColWidth)
                {
                    intColWidth = intSpaceWidth;
                }
            }
            return intColWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Computes the width exactly as getDropDownWidthCol1 does.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, String colName)
        {
            String cstrItemSource = String.Empty;
            Int32 intColWidth = 20;
            Int32 intSpaceWidth = 0;
            Int32 i = 0;
            String temp;
            for (i = 0; i < cmb.ListCount; i++)
            {
                temp = cmb.GetItemText(i, colName);
                intSpaceWidth = TextRenderer.MeasureText(temp, cmb.Font).Width;
                if (intSpaceWidth > intColWidth)
                {
                    intColWidth = intSpaceWidth;
                }
            }
            return intColWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Removes only the first department whose ID is "9999", so any later duplicates stay; the
        /// passed list is changed in place and the same instance is returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int deptIndex = departments.FindIndex(dept => dept.departmentID == "9999");
            if (deptIndex != -1) departments.RemoveAt(deptIndex);
            return departments;
        }

        /// <summary>
        /// Registers the "CellEnter" and "CellLeave" styles on both grids; the background helpers
        /// below apply them by these names.
        /// </summary>
        private void initStyles()
        {
            setStylesCellEnter(grdDebit);
            setStylesCellLeave(grdDebit);

            setStylesCellEnter(grdCredit);
            setStylesCellLeave(grdCredit);
        }

        private void setStylesCellEnter(C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("CellEnter");
            cs.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("CellLeave");
            cs.BackColor = Color.White;
        }

        /// <summary>
        /// The overloads without row and column act on the grid's current cursor cell.
        /// </summary>
        private void activeGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "CellEnter");
        }

        private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "CellEnter");
        }

        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "CellLeave");
        }

        private void passiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "CellLeave");
        }

        /// <summary>
        /// Casts the sender straight to C1FlexGrid, so this handler must only be attached to grids,
        /// or it throws InvalidCastException.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            passiveGridCellBackground((C1FlexGrid)sender);
        }

        /// <summary>
        /// Checks C1DateEdit before C1TextBox and colours a date editor through its C1TextBox base;
        /// combos are tinted through EditorBackColor, and any other sender is left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)(C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else
            {
                if (sender is C1TextBox)
                {
                    ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
                }
                else
                {
                    if (sender is C1Combo)
                    {
                        ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
                    }
                }
            }
        }

        /// <summary>
        /// Mirrors colorBackground_Enter, restoring white on the same three control kinds.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)(C1DateEdit)sender).BackColor = Color.White;
            }
            else
            {
                if (sender is C1TextBox)
                {
                    ((C1TextBox)sender).BackColor = Color.White;
                }
                else
                {
                    if (sender is C1Combo)
                    {
                        ((C1Combo)sender).EditorBackColor = Color.White;
                    }
                }
            }
        }

        /// <summary>
        /// Turns accounting negatives into a leading minus by keeping only the text between the
        /// first "(" and the following ")": "(1,250.00)" splits into "", "1,250.00", "" and becomes
        /// "-1,250.00". Commas are stripped only when there is no parenthesis, so "1,250.00"
        /// becomes "1250.00" but the negative form keeps its comma.
        /// </summary>
        private String formatValidInput(String inputStr)
        {
            if (inputStr.Contains("(")) inputStr = "-" + inputStr.Split(new Char[] { '(', ')' })[1];
            else if (inputStr.Contains(",")) inputStr = inputStr.Replace(",", "");
            return inputStr;
        }
        /// <summary>
        /// Returns "0" when parsing fails, because TryParse leaves output at zero; parsing and
        /// formatting use the current culture, so under en-US "-1,250.00" becomes "-1250.00" and
        /// "abc" becomes "0".
        /// </summary>
        private String parseForValidInput(String inputStr)
        {
            decimal output;
            decimal.TryParse(inputStr, out output);
            return output.ToString();
        }

        /// <summary>
        /// Returns true when the date is missing, whether DBNull, null or blank text, after showing
        /// an error and moving focus back to the date box.
        /// </summary>
        private bool isDateEditBoxEmpty()
        {
            bool flagBox = false;

            if (dateEditDate.ValueIsDbNull || dateEditDate.Value == null || String.IsNullOrWhiteSpace(dateEditDate.Text))
            {
                MessageBox.Show("Date is a required field for any given transaction! Please enter a valid date.", "GL", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEditDate.Focus();
                flagBox = true;
            }
            return flagBox;
        }

        /// <summary>
        /// Returns the name of the first blank required column, account number checked before
        /// account name; when both are filled, the default "Account Number, Description" text comes
        /// back unchanged.
        /// </summary>
        private String checkRowCol(C1FlexGrid grd, int row)
        {
            String errorText = "Account Number, Description";
            if (grd[row, Constants.acctNum] == null || grd[row, Constants.acctNum].Equals(""))
            {
                errorText = Constants.acctNum;
            }
            else if (grd[row, Constants.acctName] == null || grd[row, Constants.acctName].Equals(""))
            {
                errorText = Constants.acctName;
            }

            return errorText;
        }

        /// <summary>
        /// Scans columns 0 to 2 and stops at the first non-blank cell, so the result is true only
        /// when all three are null or "". Example: column 0 blank and column 1 "x" gives false.
        /// </summary>
        private bool isThisRowEmpty(int row, C1FlexGrid grd)
        {
            bool flagRow = false;
            for (int col = 0; col < 3; col++)
            {
                if (grd[row, col] == null || grd[row, col].Equals(""))
                {
                    flagRow = true;
                }
                else
                {
                    flagRow = false;
                    break;
                }
            }
            return flagRow;
        }
    }
}
