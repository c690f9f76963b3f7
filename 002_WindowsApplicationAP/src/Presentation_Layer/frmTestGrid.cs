/*
 * Lets the user enter rows in a grid of accounts, descriptions, amounts and departments, using
 * three drop-down editors. The constructor loads the chart of accounts and the department list
 * once through the controller. It binds those lists to the combos and then attaches the combos as
 * editors on grid columns. When a selection is committed by mouse or by Enter, a handler uses the
 * combo's selected index to read the matching list item. It writes the companion cells of the
 * current row and moves the cursor to the next column to fill.
 */
#pragma warning disable CA1416

namespace WindowsApplication_AP.Presentation_Layer
{
    using WindowsApplication_AP.Business_Layer;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Data;
    using System.Linq;
    using System.Windows.Forms;

    public partial class frmTestGrid : Form
    {
        /// <summary>
        /// Kept as fields because the column handlers index into coa and depts by the combo's
        /// selected position, so these lists must stay the same objects bound to the combos.
        /// </summary>
        APController apc = null;
        private List<ChartOfAccounts> coa = null;
        List<MainDepartments> depts = null;

        #region Initialization
        /// <summary>
        /// The order matters: data must be loaded before the combos are bound, and the combos must
        /// be configured before they become grid editors.
        /// </summary>
        public frmTestGrid()
        {
            apc = null;
            coa = null;
            depts = null;

            InitializeComponent();

            initData();

            initCmbAccounts();
            initCmbDescriptions();
            initCmbDept();

            initGrd();
        }

        private void initData()
        {
            cmbAccounts.Text = string.Empty;

            //data source initialization
            apc = new APController();
            coa = apc.populateChartOfAccounts();
            depts = apc.populateMainDepartments();

            //special case on dept combo data list
            // 0 - APD, 1 - GL, 10 -SPD
            //remove APD Dept on list
            depts = deptSpecialCase(depts);
        }

        /// <summary>
        /// Removes only the first entry whose departmentID is "0" and changes the passed list in
        /// place; if none exists the list is returned unchanged.
        /// </summary>
        private List<MainDepartments> deptSpecialCase(List<MainDepartments> d)
        {
            var itemIndex = d.FindIndex(i => i.departmentID == "0");
            if (itemIndex != -1)
                d.RemoveAt(itemIndex);

            return d;
        }

        /// <summary>
        /// Column 2 gets no combo and keeps the grid's own editor.
        /// </summary>
        private void initGrd()
        {
            //set grid list
            grdTest.Cols[0].Editor = cmbAccounts;
            grdTest.Cols[1].Editor = cmbDescription;

            //special case
            //dept combo
            grdTest.Cols[3].Editor = cmbDept;
        }

        /// <summary>
        /// The combo shows account numbers in a narrow column with names auto-sized beside them,
        /// while the hidden id is the value member.
        /// </summary>
        private void initCmbAccounts()
        {
            //set combo data source
            cmbAccounts.DataSource = coa;

            //hide unnecessary columns
            cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;

            //set column appearance
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            // A width of 36 keeps the number column narrow so the name column, extended to the
            // right edge, fills the rest of the 230-pixel drop-down.
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = 36;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].AutoSize();

            //designates value member and display member
            cmbAccounts.ValueMember = "id";
            cmbAccounts.DisplayMember = "accountNumber";

            //config row appearance
            cmbAccounts.ColumnHeaders = false;
            cmbAccounts.ExtendRightColumn = true;
            cmbAccounts.DropDownWidth = 230;

        }

        /// <summary>
        /// The account combo shows numbers with names beside them; this combo shows names only,
        /// with the number hidden.
        /// </summary>
        private void initCmbDescriptions()
        {
            //set combo data source
            cmbDescription.DataSource = coa;

            //hide unnecessary columns
            cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;

            //set column appearance
            cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDescription.Splits[0].DisplayColumns["accountName"].AutoSize();

            //designates value member and display member
            cmbDescription.ValueMember = "id";
            cmbDescription.DisplayMember = "accountName";

            //config row appearance
            cmbDescription.ColumnHeaders = false;
            cmbDescription.ExtendRightColumn = true;
            cmbDescription.DropDownWidth = 230;
        }

        private void initCmbDept()
        {
            //set data source
            cmbDept.DataSource = depts;

            //hide unnecessart column
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;

            //set column appearance
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = 25;
            cmbDept.Splits[0].DisplayColumns["departmentName"].AutoSize();

            //designates value member and display member
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";

            //config row appearance
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            cmbDept.DropDownWidth = 100;
        }

        #endregion

        #region combo control column handling
        /// <summary>
        /// Relies on the combo's SelectedIndex lining up with coa, which holds because coa is its
        /// data source; for example, index 4 reads coa[4] for both the name and the id. With no
        /// selection (-1) the row is left untouched and the cursor stays put.
        /// </summary>
        private void accountColHandler()
        {
            int selectedItemIndex = cmbAccounts.SelectedIndex;

            if (cmbAccounts.SelectedIndex != -1)
            {
                grdTest[grdTest.Row, "accountDescription"] = coa[selectedItemIndex].accountName;
                grdTest[grdTest.Row, "accountNumberId"] = coa[selectedItemIndex].id;

                grdTest.Select(grdTest.Row, grdTest.Cols["amount"].Index);
            }
        }

        /// <summary>
        /// Mirror of the account handler: picking a name fills in the account number and id, then
        /// jumps to the amount column.
        /// </summary>
        private void descriptionColHandler()
        {
            int selectedItemIndex = cmbDescription.SelectedIndex;

            if (cmbDescription.SelectedIndex != -1)
            {
                grdTest[grdTest.Row, "accountNumber"] = coa[selectedItemIndex].accountNumber;
                grdTest[grdTest.Row, "accountNumberId"] = coa[selectedItemIndex].id;

                grdTest.Select(grdTest.Row, grdTest.Cols["amount"].Index);
            }
        }

        /// <summary>
        /// If the department list is empty, which happens when department "0" was its only entry,
        /// the cursor skips the department column and goes to the account column of the next row.
        /// </summary>
        private void amountColHandler()
        {
            if (depts.Count == 0)
                grdTest.Select(grdTest.Row + 1, grdTest.Cols["accountNumber"].Index);
            else
                grdTest.Select(grdTest.Row, grdTest.Cols["department"].Index);
        }

        /// <summary>
        /// Completes a row by filling the department name and id, then moving to the account column
        /// of the row below to start the next entry.
        /// </summary>
        private void deptColHandler()
        {
            int selectedItemIndex = cmbDept.SelectedIndex;

            if (cmbDept.SelectedIndex != -1)
            {
                grdTest[grdTest.Row, "departmentName"] = depts[selectedItemIndex].departmentName;
                grdTest[grdTest.Row, "departmentId"] = depts[selectedItemIndex].id;

                grdTest.Select(grdTest.Row + 1, grdTest.Cols["accountNumber"].Index);
            }
        }
        #endregion

        #region account control 
        //for a new row - account combo
        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            accountColHandler();
        }
        /// <summary>
        /// Enter on an empty combo opens the list and sends Down to highlight an entry instead of
        /// committing nothing; otherwise it commits the typed match. Marking the key handled keeps
        /// Enter from reaching the grid.
        /// </summary>
        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') // Enter key pressed
            {
                if (cmbAccounts.Text == "")
                {
                    cmbAccounts.OpenCombo();
                    SendKeys.Send("{DOWN}");
                }
                else
                    accountColHandler();

                e.Handled = true;
            }
        }
        #endregion

        #region grd control
        /// <summary>
        /// Sending F2 starts editing in the selected cell, so the account combo is active as soon
        /// as the grid gets focus.
        /// </summary>
        private void grdTest_Enter(object sender, EventArgs e)
        {
            grdTest.Select(grdTest.Row, grdTest.Cols["accountNumber"].Index);
            SendKeys.Send("{F2}");
        }

        /// <summary>
        /// Each time the cursor lands in column 0, F2 is sent so its editor opens without an extra
        /// keystroke.
        /// </summary>
        private void grdTest_EnterCell(object sender, EventArgs e)
        {
            if (grdTest.Col == 0)
            {
                if (grdTest.Row == 1) //shift invoice to drop down list
                    grdTest.Select(grdTest.Row, grdTest.Cols["accountNumber"].Index);
                SendKeys.Send("{F2}");
            }
        }

        private void grdTest_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        private void grdTest_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
        }
        #endregion

        #region description control 
        //for a new row - account number combo
        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            descriptionColHandler();
        }

        /// <summary>
        /// Unlike the account combo, Enter here does not open an empty list; it only commits, which
        /// does nothing when no item is selected.
        /// </summary>
        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                descriptionColHandler();

                e.Handled = true;
            }
        }
        #endregion

        #region dept control
        /// <summary>
        /// Enter commits the department and moves to the next row, and marking the key handled
        /// keeps the grid from also acting on it.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                deptColHandler();

                e.Handled = true;
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            deptColHandler();
        }

        #endregion
    }
}
