using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Drawing;

using WindowsApplication_AP.Business_Layer;
using C1.Win.C1FlexGrid;
using eus4fsUra60Dryv9b2;
namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmChartOfAccounts : C1.Win.C1Ribbon.C1RibbonForm
    {
        # region Private Fields
        private APController apc;
        private List<GroupChartOfAccounts> gcoas;
        private List<ChartOfAccounts> coas;
        private bool sortName;

        # endregion
        #region Constructors
        /// <summary>
        /// Constructor for chart of accounts.
        /// </summary>
        public frmChartOfAccounts()
        {
            apc = new APController();


            gcoas = null;
            coas = null;
            sortName = false;

            InitializeComponent();
            initForm();
            // This runs after initForm because initForm checks rbAcctNumber. With neither radio
            // button checked, displayCOA builds an empty list and the grid stays empty.
            displayCOA();
        }
        #endregion
        #region Methods
        /// <summary>
        /// Initialize the form, set up the tree settings and select sorting by account number.
        /// </summary>
        private void initForm()
        {
            initSettingsForTree();   
            rbAcctNumber.Checked = true;
        }

        /// <summary>
        /// Call method to get data to populate grid and display grid with data.
        /// </summary>
        private void displayCOA()
        {
            List<ChartAccountDataTransfer> coalist = new List<ChartAccountDataTransfer>();

            // Sort by account number
            if (rbAcctNumber.Checked)
            {
                coalist = setUpDataToDisplayCOA();
                sortName = false;
            }
                // Sort by account name
            else if (rbAcctName.Checked)
            {
                coalist = setUpDataToDisplaySortedByAcctNameCOA();
                sortName = true;
            }

            // Delete rows from grid.
            deleteRowsFromGrid();

            // Display grid with data.
            treeGridDisplay(coalist);
        }

        /// <summary>
        /// Initialize settings for tree on grid.
        /// </summary>
        private void initSettingsForTree()
        {
            grdChartAccounts.Tree.Column = 0;
            grdChartAccounts.Tree.Style = TreeStyleFlags.Complete;
            grdChartAccounts.AllowMerging = AllowMergingEnum.Nodes;

            // Styles.Normal is the base style shared by all cells. Changing its alignment changes
            // every cell that does not override it.
            C1.Win.C1FlexGrid.CellStyle cellStyle = grdChartAccounts.Styles.Normal;
            cellStyle.TextAlign = TextAlignEnum.LeftCenter;
        }

        /// <summary>
        /// Set up DataTransfer object for Header accounts.
        /// </summary>
        /// <param name="gcoas"></param>
        /// <returns></returns>
        private List<ChartAccountDataTransfer> setHeaderAccounts(List<GroupChartOfAccounts> gcoas)
        {
            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            ChartAccountDataTransfer acct = null;
            foreach (GroupChartOfAccounts gcoa in gcoas)
            {
                acct = new ChartAccountDataTransfer();
                acct.account = gcoa.headerAccount;
                acct.accountName = gcoa.headerName;               
                acct.consThru = gcoa.consolidateThru;
                acct.totalAccount = gcoa.totalAccount;
                // Header rows carry idGroup 0, while regular accounts carry their group's id. The
                // id field holds the group id, which the delete handler uses to find the group
                // again.
                acct.idGroup = 0;
                acct.id = gcoa.id;
                acct.subGroup = gcoa.subGroup;
                if (!acct.subGroup)
                    acct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96218);
                else if (acct.subGroup)
                    acct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96224);

                setUpData.Add(acct);
            }

            return setUpData;
        }

        /// <summary>
        /// Set up DataTransfer object for Total accounts.
        /// </summary>
        /// <param name="gcoas"></param>
        /// <returns></returns>
        private List<ChartAccountDataTransfer> setTotalAccounts(List<GroupChartOfAccounts> gcoas)
        {
            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            ChartAccountDataTransfer acct = null;
            foreach (GroupChartOfAccounts gcoa in gcoas)
            {
                acct = new ChartAccountDataTransfer();
                acct.account = gcoa.totalAccount;
                acct.accountName = gcoa.totalName;
                // Total rows get the group's id as their id, so header and total rows of one group
                // share an id in the grid. Deleting either one targets the same group.
                acct.id = gcoa.id;                
                acct.subGroup = gcoa.subGroup;
                if (!acct.subGroup)
                    acct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96232);
                else if (acct.subGroup)
                    acct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96238);

                setUpData.Add(acct);                
            }
            return setUpData;
        }

        /// <summary>
        /// Set up DataTransfer object for chart of account regular accounts.
        /// </summary>
        /// <param name="coas"></param>
        /// <returns></returns>
        private List<ChartAccountDataTransfer> setRegularAccounts(List<ChartOfAccounts> coas)
        {
            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            ChartAccountDataTransfer acct = null;
            foreach (ChartOfAccounts coa in coas)
            {
                acct = new ChartAccountDataTransfer();
                acct.account = coa.accountNumber;
                acct.accountName = coa.accountName;
                acct.idGroup = coa.idGroup;
                // Regular accounts have no total account, so 0 is stored.
                acct.totalAccount = 0;
                acct.consThru = (float)coa.accountConsolidateThru;
                acct.id = coa.id;
                acct.accountActive = coa.accountActive;

                // The idGroup > 12 test splits accounts of the twelve groups loaded by position
                // from accounts of any later group. Each side gets its own type, for active and
                // for inactive accounts.
                if (acct.accountActive)
                    acct.type = acct.idGroup > 12 ? eSTtrkpk2xnMmkLUTv.eHJNYN113(96252) : eSTtrkpk2xnMmkLUTv.eHJNYN113(96246);
                else
                acct.type = acct.idGroup > 12 ? eSTtrkpk2xnMmkLUTv.eHJNYN113(96266) : eSTtrkpk2xnMmkLUTv.eHJNYN113(96260);

                setUpData.Add(acct);
            }

            return setUpData;
        }

        /// <summary>
        /// Set up dataTransfer object.
        /// </summary>
        /// <returns></returns>
        public List<ChartAccountDataTransfer> setUpDataToDisplayCOA()
        {
            // Both lists are reloaded on every display. The gcoas and coas fields then reflect
            // this refresh, and the add, delete and print handlers read them.
            gcoas = apc.PopulateGroupChartOfAccounts();
            coas = apc.populateChartOfAccounts();

            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            setUpData.AddRange(setHeaderAccounts(gcoas));
            setUpData.AddRange(setTotalAccounts(gcoas));
            setUpData.AddRange(setRegularAccounts(coas));

            // OrderBy is a stable sort. Rows that share an account number keep their insertion
            // order: header, then total, then regular. Headers, totals and accounts are otherwise
            // interleaved purely by number, so the tree shape depends on the numbering of the
            // accounts.
            setUpData = setUpData.OrderBy(p => p.account).ToList<ChartAccountDataTransfer>();

            return setUpData;
        }

        /// <summary>
        /// Set up dataTransfer object sorted by account name.
        /// The coa are sorted by group.
        /// </summary>
        /// <returns></returns>
        public List<ChartAccountDataTransfer> setUpDataToDisplaySortedByAcctNameCOA()
        {
            gcoas = apc.PopulateGroupChartOfAccounts();
            coas = apc.populateChartOfAccounts();

            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            List<ChartAccountDataTransfer> setUpDataByGroup = new List<ChartAccountDataTransfer>();
          
            // Each group in turn: grab data from table by group number, insert header on first record and total account on last record.
            foreach (GroupChartOfAccounts gcoa in gcoas)
            {
                setUpDataByGroup = setCoaGroupName(gcoa);
                setUpData.AddRange(setUpDataByGroup);
            }

            
            return setUpData;
        }

        /// <summary>
        /// Set up data by group for display.
        /// </summary>
        /// <param name="gcoa">Group Chart Of Account</param>
        /// <returns>List of accounts by group - ordered by account name.</returns>
        private List<ChartAccountDataTransfer> setCoaGroupName(GroupChartOfAccounts gcoa)
        {
            List<ChartAccountDataTransfer> setUpData = new List<ChartAccountDataTransfer>();
            ChartAccountDataTransfer acct = null;

            // Get accounts from the account table that belong to this group.
            List<ChartOfAccounts> groupCOAs = coas.FindAll(i => i.idGroup == gcoa.id);

            // A group with no accounts still yields two rows: its header and its total.
            if (groupCOAs.Count > 0)
            {
                //Replenish regular accounts for this group.
                foreach (ChartOfAccounts coa in groupCOAs)
                {
                    // Create Transfer Account object.
                    acct = new ChartAccountDataTransfer();

                    // Populate transferAccount object.
                    acct.account = coa.accountNumber;
                    // Names are trimmed so that trailing spaces do not affect the name ordering
                    // applied below.
                    acct.accountName = coa.accountName.Trim();
                    acct.idGroup = coa.idGroup;
                    acct.totalAccount = 0;
                    acct.consThru = (float)coa.accountConsolidateThru;
                    acct.id = coa.id;
                    acct.accountActive = coa.accountActive;

                    // This must stay in step with setRegularAccounts, which assigns types by the
                    // same rule for the number-ordered view.
                    if (acct.accountActive)
                        acct.type = acct.idGroup > 12 ? eSTtrkpk2xnMmkLUTv.eHJNYN113(96280) : eSTtrkpk2xnMmkLUTv.eHJNYN113(96274);
                    else
                        acct.type = acct.idGroup > 12 ? eSTtrkpk2xnMmkLUTv.eHJNYN113(96294) : eSTtrkpk2xnMmkLUTv.eHJNYN113(96288);

                    // Save them on list.
                    setUpData.Add(acct);
                }
            }

            // Sort-order by account name.
            // I need to sort them here because when I try to sort it
            // at the end sometimes it shows an error message.
            setUpData = setUpData.OrderBy(p => p.accountName).ToList<ChartAccountDataTransfer>();

            // Create Transfer Account object.
            ChartAccountDataTransfer headerAcct = new ChartAccountDataTransfer();

            // Populate transferAccount object.
            headerAcct.account = gcoa.headerAccount;
            headerAcct.accountName = gcoa.headerName;
            headerAcct.consThru = gcoa.consolidateThru;
            headerAcct.totalAccount = gcoa.totalAccount;
            headerAcct.idGroup = 0;
            headerAcct.id = gcoa.id;
            headerAcct.subGroup = gcoa.subGroup;
            if (!headerAcct.subGroup)
                headerAcct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96302);
            else if (headerAcct.subGroup)
                headerAcct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96308);

            // Insert record on index 0 - this is the header account for that group.
            setUpData.Insert(0, headerAcct);

            // Create Transfer Account object.
            ChartAccountDataTransfer totalAcct = new ChartAccountDataTransfer();

            // Populate transferAccount object.
            totalAcct.account = gcoa.totalAccount;
            totalAcct.accountName = gcoa.totalName;           
            totalAcct.id = gcoa.id;
            totalAcct.subGroup = gcoa.subGroup;
            if (!totalAcct.subGroup)
                totalAcct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96316);
            else if (totalAcct.subGroup)
                totalAcct.type = eSTtrkpk2xnMmkLUTv.eHJNYN113(96322);

            // Insert record on last index - this is the total account for that group.
            setUpData.Add(totalAcct);


            return setUpData;
        }

        /// <summary>
        /// Populate the grid with prepared up data to display.
        /// </summary>
        /// <param name="rowCount">Row number in grid.</param>
        /// <param name="coa">Account we are going to display</param>
        public void fillTreeNodeWithData(int rowCount, ChartAccountDataTransfer coa)
        {
            grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96330)] = coa.account;           
            grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96354)] = coa.accountName;
            
            // A zero consolidate-through value is shown as a blank cell instead of 0.
            if (coa.consThru != 0)
                grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96372)] = coa.consThru;
            else
                grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96402)] = "";
                
            grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96432)] = coa.type;
            grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96450)] = coa.id;
            grdChartAccounts[rowCount, eSTtrkpk2xnMmkLUTv.eHJNYN113(96464)] = coa.idGroup;
        }

        /// <summary>
        /// Display grid with tree dynamics.
        /// </summary>
        /// <param name="coaList">List of coas</param>
        public void treeGridDisplay(List<ChartAccountDataTransfer> coaList)
        {
            // Starts at 1 because row 0 is the fixed header. Each branch below appends exactly one
            // row, so rowCount is always the index of the row just added. An item whose type
            // matches no branch adds no row, yet fillTreeNodeWithData still writes into rowCount.
            int rowCount = 1;

            // Painting is suspended so the grid repaints once after all rows are added rather than
            // once per row. The matching Redraw = true at the end must stay paired with this.
            grdChartAccounts.Redraw = false;



            // Iterate through list to get each account.
            foreach (ChartAccountDataTransfer coa in coaList)
            {
                // Create ROW.                
                if ((coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96488)) || (coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96494)))
                {
                    grdChartAccounts.Rows.AddNode(0);
                    grdChartAccounts.Rows[rowCount].StyleNew.BackColor = System.Drawing.Color.NavajoWhite;
                }
                else if ((coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96500)) || (coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96506)))
                {
                    // The prefix is added to the transfer object itself, so the list passed in is
                    // changed by this method. Displaying the same list twice would add the prefix
                    // twice.
                    coa.accountName                     
                        = eSTtrkpk2xnMmkLUTv.eHJNYN113(96512) +
                         coa.accountName;
                     
                    grdChartAccounts.Rows.AddNode(1);
                    grdChartAccounts.Rows[rowCount].StyleNew.BackColor = System.Drawing.Color.PapayaWhip;
                }
                else if ((coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96524)) || (coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96532)))
                {
                    coa.accountName 
                        = eSTtrkpk2xnMmkLUTv.eHJNYN113(96540) + 
                            coa.accountName;

                    grdChartAccounts.Rows.AddNode(2);
                    grdChartAccounts.Rows[rowCount].Node.Level = 1;
                    grdChartAccounts.Rows[rowCount].StyleNew.BackColor = System.Drawing.Color.Wheat;
                }
                else if ((coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96552)) || (coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96560)))
                {
                    coa.accountName
                        = eSTtrkpk2xnMmkLUTv.eHJNYN113(96568) +
                            coa.accountName;

                    // The type is rewritten before fillTreeNodeWithData runs, so the grid's type
                    // column holds the rewritten value, not the one produced by the setUp methods.
                    // The update and delete handlers compare against what is in the grid.
                    coa.type = (coa.type == eSTtrkpk2xnMmkLUTv.eHJNYN113(96588))
                        ? eSTtrkpk2xnMmkLUTv.eHJNYN113(96602) : eSTtrkpk2xnMmkLUTv.eHJNYN113(96596);
                   
                    grdChartAccounts.Rows.AddNode(3);
                    grdChartAccounts.Rows[rowCount].StyleNew.BackColor = System.Drawing.Color.PapayaWhip;
                }
                // Populate grid in the row created.
                fillTreeNodeWithData(rowCount, coa);

                rowCount++;
            }

            grdChartAccounts.Redraw = true;
        }

        /// <summary>
        /// Delete rows from grid when refreshing the grid - the use of this method is to make sure the grid is clean
        /// to proceed to load it with new retrieved data.
        /// </summary>
        private void deleteRowsFromGrid()
        {
            // EnterCell and LeaveCell are detached while rows are removed. Both handlers index
            // Rows[RowSel], and the selection moves as rows disappear. They are attached again
            // once the grid holds only the fixed row.
            grdChartAccounts.EnterCell -= new System.EventHandler(this.grdChartAccounts_EnterCell);
            grdChartAccounts.LeaveCell -= new System.EventHandler(this.grdChartAccounts_LeaveCell);
            // Row 0 is the fixed header row, so removal starts at 1. With Count == 1 this removes
            // zero rows, which makes the call harmless on an empty grid.
            grdChartAccounts.Rows.RemoveRange(1, grdChartAccounts.Rows.Count - 1);
            grdChartAccounts.EnterCell += new System.EventHandler(this.grdChartAccounts_EnterCell);
            grdChartAccounts.LeaveCell += new System.EventHandler(this.grdChartAccounts_LeaveCell);
        }

        /// <summary>
        /// Reload data grid.
        /// </summary>
        public void reloadDataGrid()
        {
            // Clean grid to then populate with new data.
            deleteRowsFromGrid();

            // Display grid with refreshed data.
            displayCOA();
        }

        /// <summary>
        /// Check if account is represented in maintable of accounts (MCA)
        /// </summary>
        /// <param name="idAccount">Account id in the chart of account</param>
        /// <returns>True if found, false otherwise.</returns>
        public bool accountInMainCheckingAccount(long idAccount)
        {        
            //Get all MCA from the repository.
            List<MainCheckingAccounts> apMainAccount = apc.populateMainCheckingAccounts();
            // Returns true when any main checking account refers to this chart account id.
            if (apMainAccount.Find(i => i.idChartOfAccounts == idAccount) != null)
            {
                return true;
            }
            else
            {
                return false;
            }

        }

        /// <summary>
        /// Check if account belongs to account payable.
        /// </summary>
        /// <param name="idAccount">Account id coa</param>
        /// <returns>true if found, false otherwise.</returns>
        public bool AccountInAP(long idAccount)
        {
            List<APLedgerDetails> details = new List<APLedgerDetails>();
            details = apc.PopulateAPLedgerDetailsByIdCOA(idAccount);
            // The count test assumes PopulateAPLedgerDetailsByIdCOA returns a list, possibly
            // empty, and never null.
            if (details.Count == 0) return false; else return true;
        }

        /// <summary>
        /// This runs the same AP ledger detail query as AccountInAP, so the result is always
        /// identical to AccountInAP's.
        /// </summary>
        public bool accountInGL(long idAccount)
        {
            List<APLedgerDetails> details = new List<APLedgerDetails>();
            details = apc.PopulateAPLedgerDetailsByIdCOA(idAccount);
            if (details.Count == 0) return false; else return true;
        }


        #endregion
        #region Events
        /// <summary>
        /// Close handler.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Grid's click event.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void grdChartAccounts_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Enter cell event - highlights row when cell clicked.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void grdChartAccounts_EnterCell(object sender, EventArgs e)
        {
            // RowSel is used without a range check here. Rows[-1] would throw if the event fires
            // with no selection.
            int rowNumber = grdChartAccounts.RowSel;

            grdChartAccounts.Rows[rowNumber].StyleNew.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
        }

        /// <summary>
        /// Leave cell event - highlights row when cell clicked and then click somewhere else.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void grdChartAccounts_LeaveCell(object sender, EventArgs e)
        {
            int rowNumber = grdChartAccounts.RowSel;

            // RowSel is -1 when nothing is selected. The guard also skips row 0, the fixed header
            // row.
            if (rowNumber > 0)
            {
                if (grdChartAccounts.Rows[rowNumber].Node.Level == 0)
                {
                    grdChartAccounts.Rows[rowNumber].StyleNew.BackColor = System.Drawing.Color.NavajoWhite;
                }
                else if (grdChartAccounts.Rows[rowNumber].Node.Level == 1)
                {
                    grdChartAccounts.Rows[rowNumber].StyleNew.BackColor = System.Drawing.Color.PapayaWhip;
                }
                else if (grdChartAccounts.Rows[rowNumber].Node.Level == 2)
                {
                    grdChartAccounts.Rows[rowNumber].StyleNew.BackColor = System.Drawing.Color.PeachPuff;
                }
                else if (grdChartAccounts.Rows[rowNumber].Node.Level == 3)
                {
                    grdChartAccounts.Rows[rowNumber].StyleNew.BackColor = System.Drawing.Color.PapayaWhip;
                }
            }
        }

       
        /// <summary>
        /// Add new account handler.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnAdd_Click(object sender, EventArgs e)
        {           
            // Check to see if we do not have accounts group and account group yet.
            if (gcoas.Count == 0)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(96608),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(96686),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            // Check to see if Add New Account form is open. 
            Form openForm = Application.OpenForms[eSTtrkpk2xnMmkLUTv.eHJNYN113(96702)];

            if (openForm != null)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(96738),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(96842),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            // Send empty parameter for add-new-account.
            // Note: this will distinguished between add and update functionality.
            long idAccount = 0;
            string newAccts = string.Empty;

            // Pass empty parameters to mean Add-New-Account form should open in Add-New mode.
            frmAddNewAccount frm = new frmAddNewAccount(idAccount, newAccts);
            frm.VisualStyle = APGlobalVariables.visualStyle;
            frm.Show();
        }

        /// <summary>
        /// Update handler.
        /// </summary>
        private void btnUpdateHandler()
        {
            // Check to see if Add New Account form is open. 
            Form openForm = Application.OpenForms[eSTtrkpk2xnMmkLUTv.eHJNYN113(96858)];

            if (openForm != null)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(96894),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(96996),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            int rowNumber = grdChartAccounts.RowSel;

            // RowSel is tested for -2 and -1 separately, and each case gets its own message.
            if (rowNumber == -2)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97010),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97090),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }
            else if (rowNumber == -1)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97106),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97150),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }
            else
            {
                // long.Parse throws if the id cell is empty or not numeric. Every row built by
                // treeGridDisplay fills the id column.
                long idAccount = long.Parse(grdChartAccounts[rowNumber, eSTtrkpk2xnMmkLUTv.eHJNYN113(97166)].ToString());

                // Check to see if this account is a total account.
                // If the account is a total account we do not add or edit total accounts.
                string sqlx = grdChartAccounts[rowNumber, eSTtrkpk2xnMmkLUTv.eHJNYN113(97180)].ToString();

                if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(97198)))
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97204),
                       eSTtrkpk2xnMmkLUTv.eHJNYN113(97284),
                       MessageBoxButtons.OK, MessageBoxIcon.Hand);

                    return;
                }

                // Pass parameter so the form open ready to edit.
                frmAddNewAccount frm = new frmAddNewAccount(idAccount, sqlx);
                frm.VisualStyle = APGlobalVariables.visualStyle;
                frm.Show();

            }
        }

        /// <summary>
        /// Check that account we are deleting is not a reserved type.
        /// </summary>
        /// <param name="id">Account id</param>
        /// <returns>True if this type is a reserved type.</returns>
        private bool reservedType(long id)
        {
            // Types that cannot be deleted
            int EXS = 8;
            int GAS = 9;
            int PLS = 10;
            int RES = 11;

            //Get current group chart of account to check to see what type of account is this.
            ChartOfAccounts coa = coas.Find(i => i.id == id);
            // An id not found in coas, such as a group header or total id, is not treated as
            // reserved.
            if (coa != null)
            {
                if (coa.accountType == EXS || coa.accountType == GAS || coa.accountType == PLS || coa.accountType == RES) return true;
            }

            return false;

        }
    
        /// <summary>
        /// Delete handler.
        /// </summary>
        private void btnDeleteHandler()
        {
            // Get selected row
            int rowNumber = grdChartAccounts.RowSel;

            if (rowNumber == -1)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97298),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97336),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            if (rowNumber == -2)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97352),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97432),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            // Get account number to delete
            float acct = 0.0f;
            // The account number is read only to show it in the confirmation message for regular
            // accounts.
            acct = float.Parse(grdChartAccounts[rowNumber, eSTtrkpk2xnMmkLUTv.eHJNYN113(97448)].ToString());

            // Get account id
            long idAccount = 0;
            idAccount = long.Parse(grdChartAccounts[rowNumber, eSTtrkpk2xnMmkLUTv.eHJNYN113(97472)].ToString());

            // Get sqlx to check to see if this is a group account. If it does we
            // are deleting from GroupChartOfAccount.Account Numbers into grid are one
            // and the same - maks delete process easy.
            string sqlx = grdChartAccounts[rowNumber, eSTtrkpk2xnMmkLUTv.eHJNYN113(97486)].ToString();

            // Ignore is the starting value, so only an explicit Yes below proceeds to the checks.
            DialogResult result = DialogResult.Ignore;

            if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(97504)))
            {
                // The id column of header and total rows holds the group id, so the group is found
                // by that id. A header or total row always comes from gcoas, loaded in the same
                // refresh.
                GroupChartOfAccounts gc = gcoas.Find(i => i.id == idAccount);
                string head = eSTtrkpk2xnMmkLUTv.eHJNYN113(97512) + gc.headerAccount.ToString(eSTtrkpk2xnMmkLUTv.eHJNYN113(97546)) +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97552) + gc.headerName +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97558);
                string tot = eSTtrkpk2xnMmkLUTv.eHJNYN113(97572) + gc.totalAccount.ToString(eSTtrkpk2xnMmkLUTv.eHJNYN113(97606)) +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97612) + gc.totalName +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97618);
                result = MessageBox.Show(head + tot + eSTtrkpk2xnMmkLUTv.eHJNYN113(97626),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97686),
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            }
            else if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(97702)))
            {
                GroupChartOfAccounts gca = gcoas.Find(i => i.id == idAccount);
                string head = eSTtrkpk2xnMmkLUTv.eHJNYN113(97710) + gca.headerAccount.ToString(eSTtrkpk2xnMmkLUTv.eHJNYN113(97744)) +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97750) + gca.headerName +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97756);
                string tot = eSTtrkpk2xnMmkLUTv.eHJNYN113(97770) + gca.totalAccount.ToString(eSTtrkpk2xnMmkLUTv.eHJNYN113(97804)) +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97810) + gca.totalName +
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97816);
                result = MessageBox.Show(head + tot + eSTtrkpk2xnMmkLUTv.eHJNYN113(97824),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(97884),
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            }
            else
            {
                result = MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(97900) + acct.ToString() +
                     eSTtrkpk2xnMmkLUTv.eHJNYN113(97972),
                     eSTtrkpk2xnMmkLUTv.eHJNYN113(97978),
                     MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            }


            // The checks run in order, and the first one that matches blocks the delete. Reserved
            // types and use in the AP ledger are checked before use in the main checking accounts.
            // Each lookup below goes back to the repository.
            bool isGroupRow = sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98666)) || sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98674));
            if (result == DialogResult.Yes)
            {
                if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(97994)) || sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98000)))
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98006),
                        eSTtrkpk2xnMmkLUTv.eHJNYN113(98132),
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                }
                else if (!isGroupRow && reservedType(idAccount))
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98148),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(98316),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                }
                else if (!isGroupRow && AccountInAP(idAccount))
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98332),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(98472),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                }
                else if (!isGroupRow && accountInMainCheckingAccount(idAccount))
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98488),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(98638),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                }
                else
                {
                    // Only the GL master entry for the current calendar year is looked up. Entries
                    // for other years are left as they are.
                    int now = DateTime.Today.Year;
                    GLMasterTable table = apc.PopulateGLMaster(idAccount, now);

                    // Delete account from the Chart Of Account and the GL Master.
                    if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98654)) || sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98660)))
                    {
                        // The GL master entry is removed first, if one exists, and then the chart
                        // account itself.
                        if (table != null)
                            apc.DeleteGLMasterEntry(table.id);
                        apc.DeleteChartOfAccounts(idAccount);
                    }
                        // Delete sub and/total account from group and total chart of account
                    else if (sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98666)) || sqlx.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(98674)))
                    {
                        // Check to see if this group has any accounts belong to it, if no
                        // we allow delete if yes inform user it keep it.
                        List<ChartOfAccounts> cml = coas.FindAll(i => i.idGroup == idAccount);
                        if (cml.Count == 0)
                        {
                            apc.DeleteGroupChartOfAccounts(idAccount);
                        }
                        else
                        {
                            MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98682),
                            eSTtrkpk2xnMmkLUTv.eHJNYN113(98774),
                            MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Delete Account Handler.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            btnDeleteHandler();

            // The grid is reloaded after every delete attempt, including cancelled or blocked
            // ones. This also refreshes gcoas and coas for the next action.
            reloadDataGrid(); 
        }

        /// <summary>
        /// Check to see if the form is open (assuming one at the time execution is enforce.)
        /// </summary>
        /// <param name="formName"></param>
        /// <returns></returns>
        private Form winformOpen(string formName)
        {
            // Returns null when no open form has this name. Callers treat any non-null result as
            // "already open".
            return System.Windows.Forms.Application.OpenForms[formName];
        }

        /// <summary>
        /// Print handler.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            // This uses the same group-count test as btnAdd_Click. Printing needs at least one
            // group.
            if (gcoas.Count == 0)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98790),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(98868),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            //If our report is open then return.
            if (winformOpen(eSTtrkpk2xnMmkLUTv.eHJNYN113(98884)) != null)
            {
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(98960),
                    eSTtrkpk2xnMmkLUTv.eHJNYN113(99092),
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            // sortName is passed on so the print options follow the ordering currently on screen.
            // It is set only in displayCOA.
            frmMasterChartOfAccountsPrintOptions frm = new frmMasterChartOfAccountsPrintOptions(sortName);
            frm.VisualStyle = APGlobalVariables.visualStyle;
            frm.Show();
        }

        /// <summary>
        /// Grid's handler to double click.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void grdChartAccounts_DoubleClick(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }

        /// <summary>
        /// Update handler.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }

        /// <summary>
        /// Radio button event.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void rbAcctNumber_Click(object sender, EventArgs e)
        {
            // displayCOA reads the radio buttons' Checked state. This relies on Checked already
            // being updated when Click fires.
            displayCOA();
        }

        /// <summary>
        /// Radio button event.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void rbAcctName_Click(object sender, EventArgs e)
        {
            displayCOA();
        }
        #endregion
    }
}

namespace WindowsApplication_AP.Presentation_Layer
{
	partial class frmChartOfAccounts
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmChartOfAccounts));
            this.grdChartAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnUpdate = new C1.Win.C1Input.C1Button();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnAdd = new C1.Win.C1Input.C1Button();
            this.rbAcctNumber = new System.Windows.Forms.RadioButton();
            this.lblSortBy = new C1.Win.C1Input.C1Label();
            this.rbAcctName = new System.Windows.Forms.RadioButton();
            ((System.ComponentModel.ISupportInitialize)(this.grdChartAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblSortBy)).BeginInit();
            this.SuspendLayout();
            // 
            // grdChartAccounts
            // 
            this.grdChartAccounts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdChartAccounts.AllowEditing = false;
            this.grdChartAccounts.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdChartAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D;
            this.grdChartAccounts.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99108));
            this.grdChartAccounts.ExtendLastCol = true;
            this.grdChartAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdChartAccounts.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99166), 8F);
            this.grdChartAccounts.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdChartAccounts.Location = new System.Drawing.Point(13, 16);
            this.grdChartAccounts.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.grdChartAccounts.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99210);
            this.grdChartAccounts.Rows.Count = 1;
            this.grdChartAccounts.Rows.DefaultSize = 19;
            this.grdChartAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdChartAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdChartAccounts.Size = new System.Drawing.Size(598, 611);
            this.grdChartAccounts.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99246));
            this.grdChartAccounts.TabIndex = 0;
            this.grdChartAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdChartAccounts.LeaveCell += new System.EventHandler(this.grdChartAccounts_LeaveCell);
            this.grdChartAccounts.EnterCell += new System.EventHandler(this.grdChartAccounts_EnterCell);
            this.grdChartAccounts.DoubleClick += new System.EventHandler(this.grdChartAccounts_DoubleClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99302), 9F);
            this.btnPrint.Location = new System.Drawing.Point(627, 178);
            this.btnPrint.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99346);
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 156;
            this.btnPrint.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99366);
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99380), 9F);
            this.btnUpdate.Location = new System.Drawing.Point(627, 57);
            this.btnUpdate.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99424);
            this.btnUpdate.Size = new System.Drawing.Size(110, 35);
            this.btnUpdate.TabIndex = 153;
            this.btnUpdate.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99446);
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99462), 9F);
            this.btnDelete.Location = new System.Drawing.Point(627, 98);
            this.btnDelete.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99506);
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 154;
            this.btnDelete.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99528);
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99544), 9F);
            this.btnClose.Location = new System.Drawing.Point(627, 137);
            this.btnClose.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99588);
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 155;
            this.btnClose.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99608);
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99622), 9F);
            this.btnAdd.Location = new System.Drawing.Point(627, 16);
            this.btnAdd.Margin = new System.Windows.Forms.Padding(2);
            this.btnAdd.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99666);
            this.btnAdd.Size = new System.Drawing.Size(110, 35);
            this.btnAdd.TabIndex = 152;
            this.btnAdd.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99682);
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // rbAcctNumber
            // 
            this.rbAcctNumber.AutoSize = true;
            this.rbAcctNumber.Location = new System.Drawing.Point(627, 253);
            this.rbAcctNumber.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99692);
            this.rbAcctNumber.Size = new System.Drawing.Size(105, 17);
            this.rbAcctNumber.TabIndex = 157;
            this.rbAcctNumber.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99720);
            this.rbAcctNumber.UseVisualStyleBackColor = true;
            this.rbAcctNumber.Click += new System.EventHandler(this.rbAcctNumber_Click);
            // 
            // lblSortBy
            // 
            this.lblSortBy.AutoSize = true;
            this.lblSortBy.BackColor = System.Drawing.Color.Transparent;
            this.lblSortBy.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblSortBy.ForeColor = System.Drawing.Color.Black;
            this.lblSortBy.Location = new System.Drawing.Point(624, 234);
            this.lblSortBy.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99752);
            this.lblSortBy.Size = new System.Drawing.Size(44, 13);
            this.lblSortBy.TabIndex = 158;
            this.lblSortBy.Tag = null;
            this.lblSortBy.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99774);
            this.lblSortBy.TextDetached = true;
            this.lblSortBy.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // rbAcctName
            // 
            this.rbAcctName.AutoSize = true;
            this.rbAcctName.Location = new System.Drawing.Point(627, 276);
            this.rbAcctName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99794);
            this.rbAcctName.Size = new System.Drawing.Size(96, 17);
            this.rbAcctName.TabIndex = 159;
            this.rbAcctName.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99818);
            this.rbAcctName.UseVisualStyleBackColor = true;
            this.rbAcctName.Click += new System.EventHandler(this.rbAcctName_Click);
            // 
            // frmChartOfAccounts
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(755, 640);
            this.Controls.Add(this.rbAcctName);
            this.Controls.Add(this.lblSortBy);
            this.Controls.Add(this.rbAcctNumber);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnUpdate);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.grdChartAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99846);
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99886);
            ((System.ComponentModel.ISupportInitialize)(this.grdChartAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblSortBy)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}
        private C1.Win.C1FlexGrid.C1FlexGrid grdChartAccounts;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnUpdate;
        private C1.Win.C1Input.C1Button btnDelete;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnAdd;
        private System.Windows.Forms.RadioButton rbAcctNumber;
        private C1.Win.C1Input.C1Label lblSortBy;
        private System.Windows.Forms.RadioButton rbAcctName;
	}
}
