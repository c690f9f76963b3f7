/*
 * Lets the user choose three accounts, one for inventory from the group 1 range and one each for
 * beginning and ending inventory from the group 8 range, and records them as account types 8, 9
 * and 10. setInvForm loads both group records and their account lists through GLController and
 * binds six combos in number/name pairs. The SelectionChangeCommitted handlers cross-fill each
 * pair and move focus down the form. OK validates every pair, asks for confirmation, resets
 * existing type 10 accounts to 0, and then updates or creates the three chosen accounts. The lists
 * and group records are shared by all handlers, so they must be loaded before any handler runs.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Data;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmSetInventoryAccounts : C1.Win.C1Ribbon.C1RibbonForm
    {

        #region VARIABLES - declarations
        /// <summary>
        /// One controller instance serves every group lookup, account load and update on this form.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Current-assets accounts bound to the inventory number combo and searched by number and
        /// by name; null until setInvForm runs.
        /// </summary>
        List<ChartOfAccountsTable> invs = null;
        /// <summary>
        /// The same account objects as invs, reordered by name for the inventory name combo.
        /// </summary>
        List<ChartOfAccountsTable> invAcctNames = null;
        /// <summary>
        /// Cost-of-sales accounts for the beginning inventory pair; loaded by a separate call, so
        /// this is a different list from endInvs even though both come from the same group.
        /// </summary>
        List<ChartOfAccountsTable> begInvs = null;
        List<ChartOfAccountsTable> begInvAcctNames = null;
        List<ChartOfAccountsTable> endInvs = null;
        List<ChartOfAccountsTable> endInvAcctNames = null;
        /// <summary>
        /// Group 1 and group 8 records; their header and total account numbers are the exclusive
        /// bounds used by inRange and the arguments used to load the account lists.
        /// </summary>
        GLGroupChartOfAccountsTable currentAssets = null;
        GLGroupChartOfAccountsTable costOfSales = null;
        #endregion

        #region CONTRUCTORS

        /// <summary>
        /// Only builds the controls; setInvForm is not called, so the account lists and group
        /// records stay null.
        /// </summary>
        public frmSetInventoryAccounts()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Builds the controls, then loads both groups and binds all six combos through setInvForm.
        /// </summary>
        public frmSetInventoryAccounts(ChartOfAccountsTable inv, 
                                                     ChartOfAccountsTable begInv,
                                                     ChartOfAccountsTable endInv)
        {
            InitializeComponent();
            setInvForm();
        }
        #endregion

        #region CONTROL INITIALIZATION

        /// <summary>
        /// Binds the inventory number combo to the accounts loaded for the group's header and total
        /// accounts, showing number and name with the other columns hidden.
        /// </summary>
        private void initCmbInvAcctNum(GLGroupChartOfAccountsTable gcoa)
        {
            invs = glc.populateChartOfAccounts(gcoa.headerAccount, gcoa.totalAccount);
            cmbInvAcctNum.DataSource = invs;
            // Hidden columns are left out of the dropdown; id stays hidden as the display column
            // but serves as ValueMember.
            cmbInvAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbInvAcctNum.ValueMember = "id";
            cmbInvAcctNum.DisplayMember = "accountNumber";
            cmbInvAcctNum.ColumnHeaders = false;
            cmbInvAcctNum.ExtendRightColumn = true;

            // Widths are measured only after DataSource is set, because both helpers walk the rows
            // of the bound list.
            int ddWidthCol1 = getDropDownWidthCol1(cmbInvAcctNum, "accountNumber");
            int ddWidthCol2 = getDropDownWidthCol2(cmbInvAcctNum, "accountName");

            cmbInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Width = ddWidthCol1;
            cmbInvAcctNum.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;

            // The dropdown spans both visible columns, so a 60 px number column plus a 167 px name
            // column gives a 227 px dropdown.
            cmbInvAcctNum.DropDownWidth = ddWidthCol1 + ddWidthCol2;
        }

        private void initCmbInvAcctName()
        {
            invAcctNames = new List<ChartOfAccountsTable>();
            // OrderBy produces a new name-sorted list of the same objects, so invs keeps its
            // original order for the number combo.
            invAcctNames = invs.OrderBy(i => i.accountName).ToList();
            cmbInvAcctName.DataSource = invAcctNames;
            cmbInvAcctName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbInvAcctName.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            // Unlike the number combo, the value here is the account number and id is hidden too,
            // leaving only the name column visible.
            cmbInvAcctName.ValueMember = "accountNumber";
            cmbInvAcctName.DisplayMember = "accountName";
            cmbInvAcctName.ColumnHeaders = false;
            cmbInvAcctName.ExtendRightColumn = true;

            // Only the name column is shown, so the dropdown width is that one column plus room
            // for the scrollbar.
            int ddWidthCol2 = getDropDownWidthCol2(cmbInvAcctName, "accountName");
            cmbInvAcctName.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;
            cmbInvAcctName.DropDownWidth = ddWidthCol2;
        }

        /// <summary>
        /// Same binding as initCmbInvAcctNum, for the beginning inventory number combo and begInvs.
        /// </summary>
        private void initCmbBegInvAccNum(GLGroupChartOfAccountsTable gcoa)
        {
            begInvs = glc.populateChartOfAccounts(gcoa.headerAccount, gcoa.totalAccount);
            cmbBegInvAcctNum.DataSource = begInvs;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbBegInvAcctNum.ValueMember = "id";
            cmbBegInvAcctNum.DisplayMember = "accountNumber";
            cmbBegInvAcctNum.ColumnHeaders = false;
            cmbBegInvAcctNum.ExtendRightColumn = true;

            int ddWidthCol1 = getDropDownWidthCol1(cmbBegInvAcctNum, "accountNumber");
            int ddWidthCol2 = getDropDownWidthCol2(cmbBegInvAcctNum, "accountName");

            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Width = ddWidthCol1;
            cmbBegInvAcctNum.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;

            cmbBegInvAcctNum.DropDownWidth = ddWidthCol1 + ddWidthCol2;
        }

        /// <summary>
        /// Same as initCmbInvAcctName, sorting begInvs by name for the beginning inventory name
        /// combo.
        /// </summary>
        private void initCmbBegInvAcctName()
        {
            begInvAcctNames = new List<ChartOfAccountsTable>();
            begInvAcctNames = begInvs.OrderBy(i => i.accountName).ToList();
            cmbBegInvAcctName.DataSource = begInvAcctNames;
            cmbBegInvAcctName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbBegInvAcctName.ValueMember = "accountNumber";
            cmbBegInvAcctName.DisplayMember = "accountName";
            cmbBegInvAcctName.ColumnHeaders = false;
            cmbBegInvAcctName.ExtendRightColumn = true;

            int ddWidthCol2 = getDropDownWidthCol2(cmbBegInvAcctName, "accountName");
            cmbBegInvAcctName.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;
            cmbBegInvAcctName.DropDownWidth = ddWidthCol2;
        }

        /// <summary>
        /// Same binding as initCmbInvAcctNum, for the ending inventory number combo and endInvs.
        /// </summary>
        private void initCmbEndInvAcctNum(GLGroupChartOfAccountsTable gcoa)
        {
            endInvs = glc.populateChartOfAccounts(gcoa.headerAccount, gcoa.totalAccount);
            cmbEndInvAcctNum.DataSource = endInvs;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbEndInvAcctNum.ValueMember = "id";
            cmbEndInvAcctNum.DisplayMember = "accountNumber";
            cmbEndInvAcctNum.ColumnHeaders = false;
            cmbEndInvAcctNum.ExtendRightColumn = true;

            int ddWidthCol1 = getDropDownWidthCol1(cmbEndInvAcctNum, "accountNumber");
            int ddWidthCol2 = getDropDownWidthCol2(cmbEndInvAcctNum, "accountName");

            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountNumber"].Width = ddWidthCol1;
            cmbEndInvAcctNum.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;

            cmbEndInvAcctNum.DropDownWidth = ddWidthCol1 + ddWidthCol2;
        }

        /// <summary>
        /// Same as initCmbInvAcctName, sorting endInvs by name for the ending inventory name combo.
        /// </summary>
        private void initCmbEndInvAcctName()
        {
            endInvAcctNames = new List<ChartOfAccountsTable>();
            endInvAcctNames = endInvs.OrderBy(i => i.accountName).ToList();
            cmbEndInvAcctName.DataSource = endInvAcctNames;
            cmbEndInvAcctName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbEndInvAcctName.ValueMember = "accountNumber";
            cmbEndInvAcctName.DisplayMember = "accountName";
            cmbEndInvAcctName.ColumnHeaders = false;
            cmbEndInvAcctName.ExtendRightColumn = true;

            int ddWidthCol2 = getDropDownWidthCol2(cmbEndInvAcctName, "accountName");
            cmbEndInvAcctName.Splits[0].DisplayColumns["accountName"].Width = ddWidthCol2;
            cmbEndInvAcctName.DropDownWidth = ddWidthCol2;
        }


        /// <summary>
        /// Returns proper dropdown width based on the data length of the first column
        /// </summary>
        /// <param name="cmb">C1 control</param>
        /// <param name="colName">column name</param>
        /// <returns>an integer corresponding to control width</returns>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string s = string.Empty;
            // 20 px is the floor, so an empty list or very short texts still give a usable width;
            // with texts measuring 35 and 48 px the result is 48.
            int maxWidth = 20;
            int temp = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get the text of the item using the column name
                s = cmb.GetItemText(i, colName);

                // Check the width of the string for its font
                temp = TextRenderer.MeasureText(s, cmb.Font).Width;

                // Store the width if it is greater
                if (temp > maxWidth)
                    maxWidth = temp;
            }

            // Return the width
            return maxWidth;
        }

        /// <summary>
        /// Returns proper dropdown width based on the data length of the second column
        /// </summary>
        /// <param name="cmb">C1 control</param>
        /// <param name="colName">column name</param>
        /// <returns>an integer corresponding to control width</returns>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Same measurement as getDropDownWidthCol1, but the scrollbar width is added on return
            // so the widest text is not hidden under it: 150 px of text with a 17 px scrollbar
            // gives 167.
            string s = string.Empty;
            int maxWidth = 20;
            int temp = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get the text of the item using the column name
                s = cmb.GetItemText(i, colName);
                // Check the width of the string for its font
                temp = TextRenderer.MeasureText(s, cmb.Font).Width;

                // Store the width if it is greater
                if (temp > maxWidth)
                    maxWidth = temp;
            }

            // Return the width
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }
        #endregion

        #region SET/SAVE FUNCTIONS

        private void saveInventoryHandler()
        {
            // Each account is looked up by the name shown in its name combo; a name that matches
            // no loaded account means a new account is created below.
            ChartOfAccountsTable inv = invs.Find(i => i.accountName == cmbInvAcctName.Text);
            ChartOfAccountsTable beg = begInvs.Find(i => i.accountName == cmbBegInvAcctName.Text);
            ChartOfAccountsTable end = endInvs.Find(i => i.accountName == cmbEndInvAcctName.Text);
            
            // An existing account keeps all its data and only has its type set to 8 before being
            // written back.
            if (inv != null)
            {
                inv.accountType = 8;
                glc.updateChartOfAccounts(inv);
            }
            else
            {
                // A new account takes its number from the number combo; verifyFormFail has already
                // checked that the text parses and lies in range before this runs.
                inv = new ChartOfAccountsTable();
                inv.accountActive = true;
                inv.accountName = cmbInvAcctName.Text;
                inv.accountNumber = float.Parse(cmbInvAcctNum.Text);
                inv.accountType = 8;
                // Group 1 is the same group loaded as currentAssets, whose range the inventory
                // number was checked against.
                inv.idGroup = 1;
                glc.saveGLChartOfAccounts(inv);
            }

            // Beginning inventory follows the same pattern with type 9.
            if (beg != null)
            {
                beg.accountType = 9;
                glc.updateChartOfAccounts(beg);
            }
            else
            {
                beg = new ChartOfAccountsTable();
                beg.accountActive = true;
                beg.accountName = cmbBegInvAcctName.Text;
                beg.accountNumber = float.Parse(cmbBegInvAcctNum.Text);
                beg.accountType = 9;
                // Group 8 matches costOfSales, the range used for both the beginning and ending
                // inventory numbers.
                beg.idGroup = 8;
                glc.saveGLChartOfAccounts(beg);
            }

            // Ending inventory follows the same pattern with type 10, the type that
            // updateOldInventoryAccts clears on earlier accounts.
            if (end != null)
            {
                end.accountType = 10;
                glc.updateChartOfAccounts(end);
            }
            else
            {
                end = new ChartOfAccountsTable();
                end.accountActive = true;
                end.accountName = cmbEndInvAcctName.Text;
                end.accountNumber = float.Parse(cmbEndInvAcctNum.Text);
                end.accountType = 10;
                end.idGroup = 8;
                glc.saveGLChartOfAccounts(end);
            }
        }


        #endregion

        #region INVENTORY FORM - set
        private void setInvForm()
        {
            // Group ids 1 and 8 are the same values written into idGroup when saveInventoryHandler
            // creates new accounts.
            currentAssets = glc.populateGroupChartOfAccounts(1);
            costOfSales = glc.populateGroupChartOfAccounts(8);

            // Each number combo must be initialized before its name combo, because the name init
            // sorts the list that the number init loads.
            initCmbInvAcctNum(currentAssets);
            initCmbInvAcctName();

            // Beginning and ending inventory both draw from the cost-of-sales group, each into its
            // own list.
            initCmbBegInvAccNum(costOfSales);
            initCmbBegInvAcctName();

            initCmbEndInvAcctNum(costOfSales);
            initCmbEndInvAcctName();

        }
        #endregion

        #region BUTTONS + EVENT_HANDLERS

        //---INVENTORY FORM---//
        private void btnClose_Click(object sender, EventArgs e)
        {
            // Cancel tells the caller that nothing was saved.
            this.DialogResult = DialogResult.Cancel;
            this.Close();
        }
        #endregion

        #region VERIFICATION
        private bool isEmpty(C1.Win.C1List.C1Combo cmb)
        {
            // Only an exactly empty string counts; on empty the warning is shown and the combo
            // gets focus so the user lands on the missing field.
            if (cmb.Text == string.Empty)
            {
                MessageBox.Show("Please select an account.", "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmb.Focus();

                return true;
            }

            return false;
        }

        private bool isFieldEmpty()
        {
            // Checks run in on-screen order and stop at the first empty combo, so only one warning
            // appears and focus goes to the topmost gap.
            if (isEmpty(cmbInvAcctNum)) return true;
            else if (isEmpty(cmbInvAcctName)) return true;
            else if (isEmpty(cmbBegInvAcctNum)) return true;
            else if (isEmpty(cmbBegInvAcctName)) return true;
            else if (isEmpty(cmbEndInvAcctNum)) return true;
            else if (isEmpty(cmbEndInvAcctName)) return true;
            else return false;
        }

        private bool verifyFormFail()
        {
            // Emptiness is checked first and ranges before matching, because inRange rejects empty
            // or non-numeric text with TryParse while matchAccts calls float.Parse and would throw
            // on such text. Returns true at the first failing check.
            if (isFieldEmpty()) return true;
            else if (!inRange(cmbInvAcctNum, currentAssets)) return true;
            else if (!inRange(cmbBegInvAcctNum, costOfSales)) return true;
            else if (!inRange(cmbEndInvAcctNum, costOfSales)) return true;
            else if (!matchAccts(cmbInvAcctNum, cmbInvAcctName, invs)) return true;
            else if (!matchAccts(cmbBegInvAcctNum, cmbBegInvAcctName, begInvs)) return true;
            else if (!matchAccts(cmbEndInvAcctNum, cmbEndInvAcctName, endInvs)) return true;
            else if (!duplicationExist()) return true;
            else return false;
        }

        /// <summary>
        /// Returns true when all three numbers and all three names differ, and false after showing
        /// a warning otherwise.
        /// </summary>
        private bool duplicationExist()
        {
            List<string> acctNums = new List<string>();
            acctNums.Add(cmbInvAcctNum.Text);
            acctNums.Add(cmbBegInvAcctNum.Text);
            acctNums.Add(cmbEndInvAcctNum.Text);

            // Comparison is on the combo text: "1310", "5100", "5100" gives Count 3 but Distinct
            // 2, so the number warning appears.
            if (acctNums.Count != acctNums.Distinct().Count())
            {
                MessageBox.Show("Account number(s) duplication is not allowed. " +
                                       "Please make sure that each account number is unique."
                                       , "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return false;
            }
            else
            {
                // Names are compared only after the numbers have all been found distinct.
                List<string> acctNames = new List<string>();
                acctNames.Add(cmbInvAcctName.Text);
                acctNames.Add(cmbBegInvAcctName.Text);
                acctNames.Add(cmbEndInvAcctName.Text);

                if (acctNames.Count != acctNames.Distinct().Count())
                {
                    MessageBox.Show("Account name(s) duplication is not allowed. " +
                                       "Please make sure that each account name is unique."
                                       , "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    return false;
                }
            }
            return true;
        }

        private bool matchAccts(C1.Win.C1List.C1Combo cmbAcctNum, C1.Win.C1List.C1Combo cmbAcctName,
                List<ChartOfAccountsTable> acctEntries)
        {
            // Safe to parse here because verifyFormFail has already passed this text through
            // inRange.
            float acctNum = float.Parse(cmbAcctNum.Text);
            ChartOfAccountsTable acctName = acctEntries.Find(i => i.accountNumber == acctNum);
            ChartOfAccountsTable acctNum_ = null;

            // First direction: if the typed number belongs to a loaded account, the typed name
            // must be that account's name; number 1310 owned by one account with a different name
            // in the name box fails here.
            if (acctName != null)
            {
                if (acctName.accountName != cmbAcctName.Text)
                {
                    MessageBox.Show("Account number entry does not match account name. " +
                                       "Please enter appropriate account number."
                                       , "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbAcctNum.Focus();
                    return false;

                }
            }

            // Second direction: if the typed name belongs to a loaded account, the typed number
            // must be that account's number.
            acctNum_ = acctEntries.Find(i => i.accountName == cmbAcctName.Text);

            if (acctNum_ != null)
            {
                if (acctNum_.accountNumber != float.Parse(cmbAcctNum.Text))
                {
                    MessageBox.Show("Account name entry does not match account number. " +
                                       "Please enter appropriate account name."
                                       , "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbAcctName.Focus();
                    return false;
                }
            }

            // When neither the number nor the name is found, the pair passes, and
            // saveInventoryHandler then creates it as a new account.
            return true;
        }

        private DialogResult showsAccountsSelected()
        {
            string msg_1 = "Selected Inventory Account(s):\n\n";
            string msg_2 = "\nIs this correct?";

            // Parsing and reprinting normalizes the number, so "1310.00" is shown as 1310.
            string msg_3 = "\n\nInv Account #:  " + float.Parse(cmbInvAcctNum.Text).ToString()
                                  +  " - " + cmbInvAcctName.Text + "\n";

            string msg_4 = "\nBeg Inv Account #:  " + float.Parse(cmbBegInvAcctNum.Text).ToString()
                                   +  " - " + cmbBegInvAcctName.Text + "\n";

            string msg_5 = "\nEnd Inv Account #:  " + float.Parse(cmbEndInvAcctNum.Text).ToString()
                                   +  " - " + cmbEndInvAcctName.Text + "\n";

            string msgs = msg_1 + msg_3 + msg_4 + msg_5 + msg_2;

            // The caller saves only when this returns Yes.
            return MessageBox.Show(msgs, "SELECTION Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
        }

        private void updateOldInventoryAccts()
        {
            // Every account currently typed 10 is reset to 0 before saving, so once
            // saveInventoryHandler marks the new choice there is no earlier ending inventory
            // account still holding type 10; running these two steps the other way round would
            // clear the new choice as well.
            List<ChartOfAccountsTable> endingInv = glc.populateCOALegacybyAcctType(10); // '10' ending inventory 
            
            if (endingInv.Count > 0)
            {
                for (int i = 0; i < endingInv.Count; i++)
                {
                    endingInv[i].accountType = 0; // '0' set to no type 
                    glc.updateChartOfAccounts(endingInv[i]);
                }
            }
        }
        #endregion

        /// <summary>
        /// On a failed check the form stays open with the warning already shown; answering No in
        /// the confirmation also leaves it open with the entries kept.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (verifyFormFail()) return;
            
            DialogResult dr = showsAccountsSelected();

            if (dr == DialogResult.Yes)
            {
                // Reset must come before the save; see updateOldInventoryAccts.
                updateOldInventoryAccts();
                saveInventoryHandler();
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        /// <summary>
        /// The bounds are exclusive: with header 1000 and total 2000, 1000 and 2000 fail while 1001
        /// and 1999 pass.
        /// </summary>
        private bool inRange(C1.Win.C1List.C1Combo cmb, GLGroupChartOfAccountsTable groupName)
        {
            // Text that does not parse as a number fails the range check and shows the warning.
            float acctNum;
            bool parsed = float.TryParse(cmb.Text, out acctNum);
            // The message shows the inclusive range that passes, header + 1 through total - 1, for
            // example 1001 thru 1999.
            string groupRange = groupName.headerName + ":\n\n" + (groupName.headerAccount + 1).ToString()
                                    + "  thru  " + (groupName.totalAccount - 1).ToString() + "\n";

            if (parsed && acctNum > groupName.headerAccount && acctNum < groupName.totalAccount)
            {
                return true;
            }
            else
            {
                // On failure the combo is focused so the user can correct it directly.
                MessageBox.Show("Account selection must be within the range of:\n\n" + groupRange, "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmb.Focus();
                return false;
            }
        }

        //---INVENTORY FORM---//
        //INV CMBS_KEY_PRESS
        private void cmbInvAcctNum_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Marking Enter as handled stops the combo from processing that key.
            if (e.KeyChar == '\r') e.Handled = true;
        }

        //INV CMBS_SELECTION_CHANGE_COMMITTED
        private void cmbInvAcctNum_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Empty text is skipped because the handler parses it.
            if (cmbInvAcctNum.Text != "") cmbInvAcctNumHandler();
        }

        private void cmbInvAcctNumHandler()
        {
            ChartOfAccountsTable coa = null;
            // The range check runs first, which also keeps float.Parse below from seeing
            // non-numeric text.
            if (!inRange(cmbInvAcctNum, currentAssets)) return;

            // The parse sits inside the predicate, so it runs once for every account compared.
            coa = invs.Find(i => i.accountNumber == float.Parse(cmbInvAcctNum.Text));

            if (coa != null)
            {
                // A known number fills in its name and moves on to the beginning inventory pair;
                // an unknown number sends focus to the name box so a name can be entered for a new
                // account.
                cmbInvAcctName.Text = coa.accountName;
                cmbBegInvAcctNum.Focus();
            }
            else cmbInvAcctName.Focus();
        }

        private void cmbInvAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') e.Handled = true;
        }

        private void cmbInvAcctName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbInvAcctName.Text != "") cmbInvAcctNameHandler();
        }

        private void cmbInvAcctNameHandler()
        {
            string acctName = cmbInvAcctName.Text;
            ChartOfAccountsTable coa = null;

            // The lookup is by exact name in the name-sorted list, which holds the same objects as
            // invs.
            coa =invAcctNames.Find(i => i.accountName == acctName);

            if (coa != null)
            {
                // A matched name writes its number into the number combo; focus moves on whether
                // or not a match was found.
                cmbInvAcctNum.Text = coa.accountNumber.ToString();
                cmbBegInvAcctNum.Focus();
            }
            else cmbBegInvAcctNum.Focus();
        }

        //BEG INV CMBS_KEY_PRESS
        private void cmbBegInvAcctNum_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') e.Handled = true;
        }

        //BEG INV CMBS_SELECTION_CHANGE_COMMITTED
        private void cmbBegInvAcctNum_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Empty text is skipped because the handler parses it.
            if (cmbBegInvAcctNum.Text != "") cmbBegInvAcctNumHandler();
        }

        private void cmbBegInvAcctNumHandler()
        {
            ChartOfAccountsTable coa = null;
            // Checked against the cost-of-sales bounds, which also guards the parse below.
            if (!inRange(cmbBegInvAcctNum, costOfSales)) return;

            coa = begInvs.Find(i => i.accountNumber == float.Parse(cmbBegInvAcctNum.Text));

            if (coa != null)
            {
                // A known number fills in its name and moves to the ending inventory pair;
                // otherwise focus goes to the beginning name box.
                cmbBegInvAcctName.Text = coa.accountName;
                cmbEndInvAcctNum.Focus();
            }
            else cmbBegInvAcctName.Focus();
        }

        private void cmbBegInvAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') e.Handled = true;
        }

        private void cmbBegInvAcctName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbBegInvAcctName.Text != "") cmbBegInvAcctNameHandler();
        }

        private void cmbBegInvAcctNameHandler()
        {
            string acctName = cmbBegInvAcctName.Text;
            ChartOfAccountsTable coa = null;

            // Exact-name lookup in the name-sorted beginning inventory list.
            coa = begInvAcctNames.Find(i => i.accountName == acctName);

            if (coa != null)
            {
                cmbBegInvAcctNum.Text = coa.accountNumber.ToString();
                cmbEndInvAcctNum.Focus();
            }
            else cmbEndInvAcctNum.Focus();
        }

        //END INV CMBS_KEY_PRESS
        private void cmbEndInvAcctNum_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') e.Handled = true;
        }

        //END INV CMBS_SELECTION_CHANGE_COMMITTED
        private void cmbEndInvAcctNum_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Empty text is skipped because the handler parses it.
            if (cmbEndInvAcctNum.Text != "") cmbEndInvAcctNumHandler();
        }

        private void cmbEndInvAcctNumHandler()
        {
            ChartOfAccountsTable coa = null;
            // Ending inventory uses the same cost-of-sales bounds as beginning inventory.
            if (!inRange(cmbEndInvAcctNum, costOfSales)) return;

            coa = endInvs.Find(i => i.accountNumber == float.Parse(cmbEndInvAcctNum.Text));

            if (coa != null)
            {
                cmbEndInvAcctName.Text = coa.accountName;
                // The last pair is done, so focus moves to OK; an unknown number sends focus to
                // the ending name box instead.
                btnOk.Focus();
            }
            else cmbEndInvAcctName.Focus();
        }

        private void cmbEndInvAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') e.Handled = true;
        }

        private void cmbEndInvAcctName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbEndInvAcctName.Text != "") cmbEndInvAcctNameHandler();
        }

        private void cmbEndInvAcctNameHandler()
        {
            string acctName = cmbEndInvAcctName.Text;
            ChartOfAccountsTable coa = null;
            // Exact-name lookup in the name-sorted ending inventory list; a match fills in the
            // number.
            coa = endInvAcctNames.Find(i => i.accountName == acctName);
            if (coa != null) cmbEndInvAcctNum.Text = coa.accountNumber.ToString();
            // Focus goes to OK whether or not the name matched an account.
            btnOk.Focus();
        }
    }
}
