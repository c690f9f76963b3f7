/*
 * Shows three fixed-size grids of reserved general-ledger accounts (receivables, payables,
 * inventory), lets the user edit their account numbers, and adds the checked rows to the chart of
 * accounts. The constructor loads controller data first, then fills each grid row from
 * "name,number" strings and flags whether that number already exists in the loaded chart. On Save,
 * verifyEntries checks for empty cells, then each row's group range, then duplicates, stopping at
 * the first problem and highlighting the row. Only after that are the grid values copied into the
 * reserved-accounts record and the checked, editable rows sent to the controller as new chart
 * entries. Cell highlighting relies on two named styles that initStyles registers on every grid
 * before any highlight call.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLReservedAccounts : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Account groups, each with headerAccount and totalAccount bounds; accountValid picks one
        /// by list position to test whether a typed number falls inside that inclusive range.
        /// </summary>
        private List<WindowsApplication_GL.Business_Layer.GLGroupChartOfAccountsTable> groupROAs = null;
        /// <summary>
        /// Controller created in initDataForReservedAccounts; every load and the final save go
        /// through it, so it must be set before any initGrd method runs.
        /// </summary>
        private WindowsApplication_GL.Business_Layer.GLController glc = null;
        /// <summary>
        /// Reserved-accounts record loaded at startup; saveReservedAccounts writes the grid values
        /// back into this same object rather than creating a new one.
        /// </summary>
        private WindowsApplication_GL.Business_Layer.ReservedAccountsGLTable RA = null;
        /// <summary>
        /// Existing chart of accounts, loaded once at startup; both the "already in chart" flag and
        /// accountValid's in-use test search it by account number using exact float equality.
        /// </summary>
        private List<WindowsApplication_GL.Business_Layer.ChartOfAccountsTable> COAs = null;
        private List<float> reservedAccountNumbers = null;

        private String[] reservedAccountNames = {"",
                                                 global::WindowsApplication_GL.Properties.Resources.Cash,
                                                 global::WindowsApplication_GL.Properties.Resources.CashInBank,
                                                 global::WindowsApplication_GL.Properties.Resources.AccountsReceivable,
                                                 global::WindowsApplication_GL.Properties.Resources.CreditCardReceivables,
                                                 global::WindowsApplication_GL.Properties.Resources.CustomerCreditBalances,
                                                 global::WindowsApplication_GL.Properties.Resources.DiscountsGivenonSales,
                                                 global::WindowsApplication_GL.Properties.Resources.AdjustmentsToAR,
                                                 global::WindowsApplication_GL.Properties.Resources.FreightChargesCollected,
                                                 global::WindowsApplication_GL.Properties.Resources.ARDefaultSalesAccount,
                                                 global::WindowsApplication_GL.Properties.Resources.MiscellaneousIncomeorLoss,
                                                 global::WindowsApplication_GL.Properties.Resources.AccountsPayable,
                                                 global::WindowsApplication_GL.Properties.Resources.DiscountsTakenonPurchases,
                                                 global::WindowsApplication_GL.Properties.Resources.SalesTaxPayable,
                                                 "","", };

        /// <summary>
        /// Call order matters: InitializeComponent creates the grids, initStyles registers the
        /// "EnterCell" and "LeaveCell" styles that initGrdAR applies, and
        /// initDataForReservedAccounts sets glc and COAs, which every initGrd method reads.
        /// </summary>
        public frmGLReservedAccounts()
        {
            InitializeComponent();
            initStyles();
            initDataForReservedAccounts();
            initGrdAR();
            initGrdAP();
            initGrdInventory();
        }

        #region Populate Functions

        public void getAR()
        {
            List<String> AR = glc.populateReservedAccountsReceivable();

        }

        /// <summary>
        /// Fills the eight AR rows. The designer sets Rows.Fixed to 0, so row 0 is the first data
        /// row. Each controller string is split on commas: the first part goes to column 1 (name),
        /// the second to column 2 (number), a hard-coded group id to column 3, and column 4 records
        /// whether that number is already in COAs. For example "Cash,1010" gives [0,1]="Cash",
        /// [0,2]="1010", and [0,4]=true only if a chart entry has number 1010. The list needs at
        /// least eight entries, each with a numeric second part, or indexing or float.Parse throws.
        /// </summary>
        private void initGrdAR()
        {

            List<String> AR = glc.populateReservedAccountsReceivable();

            //Cash
            String[] elements = AR[0].Split(',');
            grdAR[0, 1] = elements[0];
            grdAR[0, 2] = elements[1];
            // Column 3 holds the group id that saveRAinCOA later reads with long.Parse. It is one
            // more than the groupROAs index verifyEntries uses for the same row: group 1 here,
            // index 0.
            grdAR[0, 3] = 1;
            grdAR[0, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Cash in bank/Credit Card
            elements = AR[1].Split(',');
            grdAR[1, 1] = elements[0];
            grdAR[1, 2] = elements[1];
            grdAR[1, 3] = 1;
            grdAR[1, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Accounts Receivable
            elements = AR[2].Split(',');
            grdAR[2, 1] = elements[0];
            grdAR[2, 2] = elements[1];
            // Group 4 is checked in verifyEntries against groupROAs index 3. Rows 3 to 6 use group
            // 7 with index 6, and row 7 uses group 10 with index 9.
            grdAR[2, 3] = 4;
            grdAR[2, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Credit Card Receivable
            elements = AR[3].Split(',');
            grdAR[3, 1] = elements[0];
            grdAR[3, 2] = elements[1];
            grdAR[3, 3] = 7;
            grdAR[3, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Customer Credit Balances
            elements = AR[4].Split(',');
            grdAR[4, 1] = elements[0];
            grdAR[4, 2] = elements[1];
            grdAR[4, 3] = 7;
            grdAR[4, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Discounts Given on Sale
            elements = AR[5].Split(',');
            grdAR[5, 1] = elements[0];
            grdAR[5, 2] = elements[1];
            grdAR[5, 3] = 7;
            grdAR[5, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Adjustments to AR
            elements = AR[6].Split(',');
            grdAR[6, 1] = elements[0];
            grdAR[6, 2] = elements[1];
            grdAR[6, 3] = 7;
            grdAR[6, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Freight Charges Collected
            elements = AR[7].Split(',');
            grdAR[7, 1] = elements[0];
            grdAR[7, 2] = elements[1];
            grdAR[7, 3] = 10;
            grdAR[7, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));


            // Paints column 1 of the current row and sets the focus rectangle from the current
            // column. It then explicitly paints cell (0,1), so the first name cell starts
            // highlighted wherever the grid's position is. Only grdAR gets this start-up highlight
            // and focus.
            activeGridCellBackground(grdAR);
            activeGridCellBackground(grdAR, 0, 1);
            grdAR.Focus();

        }

        /// <summary>
        /// Uses the same "name,number" parsing as initGrdAR for the three payables rows. All three
        /// are in group 4, which verifyEntries checks against groupROAs index 3. The list needs at
        /// least three entries.
        /// </summary>
        private void initGrdAP()
        {

            List<String> AP = glc.populateReservedAccountsPayable();

            //Account Payable
            String[] elements = AP[0].Split(',');
            grdAP[0, 1] = elements[0];
            grdAP[0, 2] = elements[1];
            grdAP[0, 3] = 4;
            grdAP[0, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Discounts Taken
            elements = AP[1].Split(',');
            grdAP[1, 1] = elements[0];
            grdAP[1, 2] = elements[1];
            grdAP[1, 3] = 4;
            grdAP[1, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Sales Taxes
            elements = AP[2].Split(',');
            grdAP[2, 1] = elements[0];
            grdAP[2, 2] = elements[1];
            grdAP[2, 3] = 4;
            grdAP[2, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

        }

        /// <summary>
        /// Uses the same parsing for the three inventory rows. Row 0 uses group 1 (range index 0),
        /// and rows 1 and 2 use group 8 (index 7).
        /// </summary>
        private void initGrdInventory()
        {

            List<String> Inventory = glc.populateReservedAccountsInventory();

            //Default
            String[] elements = Inventory[0].Split(',');
            grdInventory[0, 1] = elements[0];
            grdInventory[0, 2] = elements[1];
            grdInventory[0, 3] = 1;
            grdInventory[0, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Beginning Inventory
            elements = Inventory[1].Split(',');
            grdInventory[1, 1] = elements[0];
            grdInventory[1, 2] = elements[1];
            grdInventory[1, 3] = 8;
            grdInventory[1, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));

            //Ending Inventory
            elements = Inventory[2].Split(',');
            grdInventory[2, 1] = elements[0];
            grdInventory[2, 2] = elements[1];
            grdInventory[2, 3] = 8;
            grdInventory[2, 4] = accountsAlredyInCOAs(float.Parse(elements[1]));


        }

        /// <summary>
        /// Returns true when any chart entry's accountNumber equals the value exactly. An empty
        /// COAs list gives false.
        /// </summary>
        private bool accountsAlredyInCOAs(float accountNumber)
        {

            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable account = null;

            account = COAs.Find(i => (i.accountNumber == accountNumber));
            if (account != null)
                return true;
            else
                return false;
        }
        #endregion

        #region Behavior Code

        /// <summary>
        /// Inti styles for grids
        /// </summary>
        private void initStyles()
        {
            // Each grid needs both named styles registered before SetCellStyle refers to them by
            // name in the enter and leave handlers.
            setStylesCellEnter(grdAR);
            setStylesCellLeave(grdAR);

            setStylesCellEnter(grdAP);
            setStylesCellLeave(grdAP);

            setStylesCellEnter(grdInventory);
            setStylesCellLeave(grdInventory);
        }

        /// <summary>
        /// Init Reserved accoutns will data obtained from database
        /// </summary>
        private void initDataForReservedAccounts()
        {
            // COAs and groupROAs must be filled here before the initGrd methods and any validation
            // run, since both only read these lists.
            glc = new WindowsApplication_GL.Business_Layer.GLController();
            this.RA = glc.populateReservedAccountsGL();
            reservedAccountNumbers = glc.convertReservedAccountsGLtoList();
            groupROAs = glc.populateGroupChartOfAccounts();
            COAs = glc.populateChartOfAccounts();
        }

        /// <summary>
        /// Verify if the account is inside of the range of an account group (Asset, liability, etc.) 
        /// </summary>
        /// <param name="grd">grid refering</param>
        /// <param name="row">row selected</param>
        /// <param name="index">index number of arrary of groupRoas</param>
        /// <param name="account">account numbers typed by user</param>
        private int accountValid(C1.Win.C1FlexGrid.C1FlexGrid grd, int row, int index, float account)
        {

            //Account locked
            if (!grd.Rows[row].AllowEditing)
                return 0;

            
            // Return codes match displayMessage. 0 means acceptable: the row is not editable, or
            // the number is in range and not yet in the chart. 1 means outside the group's
            // inclusive header-to-total range, and 2 means inside the range but already used by an
            // existing account. Example: for a group spanning 1000 to 1999, 1500 returns 0 if
            // unused or 2 if COAs has 1500, and 2500 returns 1. A locked row returns 0 before any
            // range test, so its number is never checked.
            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable t = null;
            
            // index must be a valid position in groupROAs, otherwise the list indexer throws.
            if (account >= groupROAs[index].headerAccount && account <= groupROAs[index].totalAccount)
            {
                //Validation Actual COAs have the same account number ?
                t = COAs.Find(i => (i.accountNumber == account));
                if (t != null)
                    return 2;
                else
                    return 0;
            }
            else
                return 1;
        }
        #endregion

        #region Save Functions

        /// <summary>
        /// Save Reserved accounts 
        /// </summary>
        private WindowsApplication_GL.Business_Layer.ReservedAccountsGLTable saveReservedAccounts() {

            //AR save Reserved accounts
            RA.ARPrimary = float.Parse(grdAR[0, 2]?.ToString());
            // Each row's column 2 is read with float.Parse, so this must run only after
            // verifyEntries has rejected empty cells. The row-to-field order here is the only
            // mapping in this form between grid rows and record fields, so moving grid rows
            // requires matching changes here.
            RA.ARCreditCard = float.Parse(grdAR[1, 2]?.ToString());
            RA.CustomerCredit = float.Parse(grdAR[2, 2]?.ToString());
            RA.DiscountsGivenOnSale = float.Parse(grdAR[3, 2]?.ToString());
            RA.AdjustmentsToAR = float.Parse(grdAR[4, 2]?.ToString());
            RA.FreightChargesCollected = float.Parse(grdAR[5, 2]?.ToString());
            RA.ARDefaultSalesAccount = float.Parse(grdAR[6, 2]?.ToString());
            RA.MiscIncome = float.Parse(grdAR[7, 2]?.ToString());
            //AP save Reserved accounts
            RA.AP = float.Parse(grdAP[0, 2]?.ToString());
            RA.APDiscountsTaken = float.Parse(grdAP[1, 2]?.ToString());
            RA.SalesTaxPayable = float.Parse(grdAP[2, 2]?.ToString());
            //Inventory save Reserved accounts
            RA.InventoryPrimary = float.Parse(grdInventory[0, 2]?.ToString());
            RA.BeginningInventory = float.Parse(grdInventory[1, 2]?.ToString());
            RA.EndingInventory = float.Parse(grdInventory[2, 2]?.ToString());

            // Returns the same RA instance loaded at startup, now updated in place.
            return RA;
        }


        /// <summary>
        /// Parser to ChartOfaccounts
        /// </summary>
        private List<WindowsApplication_GL.Business_Layer.ChartOfAccountsTable> saveRAinCOA()
        {

            // Builds new chart entries from rows in all three grids. A row is used only if it has
            // a value in column 2, is editable, and column 0 reads as true; any other row is
            // skipped. Each entry is active and takes its name, number and group id from columns
            // 1, 2 and 3. The list is empty when no row qualifies.
            List<WindowsApplication_GL.Business_Layer.ChartOfAccountsTable> saveRAinCOA = new List<WindowsApplication_GL.Business_Layer.ChartOfAccountsTable>();
            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable ROAInCOA = null;

            for (int i = 0; i < grdAR.Rows.Count; i++)
            {
                if (grdAR[i, 2] != null)
                {
                    if (grdAR.Rows[i].AllowEditing)
                    {
                        // Column 0 goes through ToString and bool.Parse, so it must hold a
                        // boolean-like value; a null cell raises NullReferenceException.
                        if (bool.Parse(grdAR[i, 0].ToString()))
                        {
                            ROAInCOA = new WindowsApplication_GL.Business_Layer.ChartOfAccountsTable();
                            ROAInCOA.accountName = grdAR[i, 1].ToString();
                            ROAInCOA.accountNumber = float.Parse(grdAR[i, 2].ToString());
                            // long.Parse succeeds because the initGrd methods stored whole numbers
                            // in column 3.
                            ROAInCOA.idGroup = long.Parse(grdAR[i, 3].ToString());
                            ROAInCOA.accountActive = true;
                            saveRAinCOA.Add(ROAInCOA);
                        }
                    }
                }

            }

            for (int i = 0; i < grdAP.Rows.Count; i++)
            {
                if (grdAP[i, 2] != null)
                {
                    if (grdAP.Rows[i].AllowEditing)
                    {
                        if (bool.Parse(grdAP[i, 0].ToString()))
                        {
                            ROAInCOA = new WindowsApplication_GL.Business_Layer.ChartOfAccountsTable();
                            ROAInCOA.accountName = grdAP[i, 1].ToString();
                            ROAInCOA.accountNumber = float.Parse(grdAP[i, 2].ToString());
                            ROAInCOA.idGroup = long.Parse(grdAP[i, 3].ToString());
                            ROAInCOA.accountActive = true;
                            saveRAinCOA.Add(ROAInCOA);
                        }
                    }
                }
            }

            for (int i = 0; i < grdInventory.Rows.Count; i++)
            {
                if (grdInventory[i, 2] != null)
                {
                    if (grdInventory.Rows[i].AllowEditing)
                    {
                        if (bool.Parse(grdInventory[i, 0].ToString()))
                        {
                            ROAInCOA = new WindowsApplication_GL.Business_Layer.ChartOfAccountsTable();
                            ROAInCOA.accountName = grdInventory[i, 1].ToString();
                            ROAInCOA.accountNumber = float.Parse(grdInventory[i, 2].ToString());
                            ROAInCOA.idGroup = long.Parse(grdInventory[i, 3].ToString());
                            ROAInCOA.accountActive = true;
                            saveRAinCOA.Add(ROAInCOA);
                        }
                    }
                }

            }

            return saveRAinCOA;
        }
      
        #endregion


        #region Validations
        /// <summary>
        /// Diplay Error Message of
        /// </summary>
        private void displayMessage(C1.Win.C1FlexGrid.C1FlexGrid grd, int row, int msgCode) {

            // Codes 1 and 2 come from accountValid and code 3 from emptyAccount. Any other code
            // shows no message but still runs the highlighting below.
            switch (msgCode)
            {
                case 1:
                    {
                        MessageBox.Show(Properties.Resources.messageAccountOnBound, Presentation_Layer.ErrorMessages.messageBoxWarning, MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                        break;
                    }
                case 2:
                    {
                        MessageBox.Show(Properties.Resources.messageTheAccount, Presentation_Layer.ErrorMessages.messageBoxWarning, MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                        break;
                    }
                case 3:
                    {
                        MessageBox.Show(Properties.Resources.messageIncompleteRAs, Presentation_Layer.ErrorMessages.messageBoxWarning, MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                        break;
                    }
            }

            // After the message, selects the offending row's name column, paints it with
            // EnterCell, shows a solid focus rectangle and focuses the grid, so the user lands on
            // the row to correct.
            grd.Select(row, 1);
            activeGridCellBackground(grd, row, 1);
            grd.FocusRect = FocusRectEnum.Solid;
            grd.Focus();

        }

        private void accountsCheck() {
        }


        private bool checkForDuplication() {

            // Gathers the column 2 text of all fourteen rows in grid order. ToString on a null
            // cell throws, so emptyAccount must run first, as verifyEntries does.
            List<String> grds = new List<String>();
            grds.Add(grdAR[0,2].ToString());
            grds.Add(grdAR[1, 2].ToString());
            grds.Add(grdAR[2, 2].ToString());
            grds.Add(grdAR[3, 2].ToString());
            grds.Add(grdAR[4, 2].ToString());
            grds.Add(grdAR[5, 2].ToString());
            grds.Add(grdAR[6, 2].ToString());
            grds.Add(grdAR[7, 2].ToString());
            grds.Add(grdAP[0, 2].ToString());
            grds.Add(grdAP[1, 2].ToString());
            grds.Add(grdAP[2, 2].ToString());
            grds.Add(grdInventory[0, 2].ToString());
            grds.Add(grdInventory[1, 2].ToString());
            grds.Add(grdInventory[2, 2].ToString());

            // Pairs each text with its position, groups equal texts, keeps groups with more than
            // one member, and flattens them back to positions. Example: if positions 0 and 5 both
            // hold "1010", the result is 0 and 5. The comparison is on text, so "1010" and
            // "1010.0" are not grouped together.
            var queryLambda = grds.Select((t, i) => new { Index = i, Text = t }).
                       GroupBy(g => g.Text).
                       Where(g => g.Count() > 1).
                    SelectMany(g => g).
                           Select(x => x.Index);

            List<int> query = new List<int>();

            foreach (int i in queryLambda)
            {
                query.Add(i);
            }

            // Any duplicated value yields at least two positions, so any duplicate returns false.
            // With no duplicates the list is empty and the method returns true.
            if (query.Count > 1) {
                return false;
            }


            return true;
        }
        private bool emptyAccount()
        {
            // Scans AR, then AP, then Inventory. The first row whose column 2 is null or an empty
            // string shows message 3, highlights that row and returns true. A non-string cell
            // value is not treated as empty, because the "as String" test yields null for it.
            for (int i = 0; i < grdAR.Rows.Count; i++)
            {
                if (grdAR[i, 2] != null)
                {
                    if (grdAR[i, 2] as String == String.Empty)
                    {
                        displayMessage(grdAR, i, 3);
                        return true;
                    }
                }
                else
                {
                    displayMessage(grdAR, i, 3);
                    return true;
                }
            }

            for (int i = 0; i < grdAP.Rows.Count; i++)
            {
                if (grdAP[i, 2] != null)
                {
                    if (grdAP[i, 2] as String == String.Empty)
                    {
                        displayMessage(grdAP, i, 3);
                        return true;
                    }
                }
                else
                {
                    displayMessage(grdAP, i, 3);
                    return true;
                }
            }

            for (int i = 0; i < grdInventory.Rows.Count; i++)
            {
                if (grdInventory[i, 2] != null)
                {
                    if (grdInventory[i, 2] as String == String.Empty)
                    {
                        displayMessage(grdInventory, i, 3);
                        return true;
                    }
                }
                else
                {
                    displayMessage(grdInventory, i, 3);
                    return true;
                }

            }

            return false;
        }

        private bool verifyEntries() {

            // Checks run in a fixed order and stop at the first failure, so each Save shows at
            // most one message. The order is empty cells, then each AR, AP and Inventory row
            // against its group, then duplicates. Returns true only when every check passes.
            int result = 0;

           
           // This check must come first because each float.Parse below throws on a null or empty
           // cell.
           if(emptyAccount())
                return false;

            // ---------------AR VERIFICATION-------------------------

            result = accountValid(grdAR, 0, 0, float.Parse(grdAR[0, 2].ToString()));
            // The third argument passed to accountValid is the groupROAs position for the row. It
            // is always one less than the group id stored in that row's column 3.
            if (result != 0)
            {
                displayMessage(grdAR, 0, result);
                return false;
            }

            result = accountValid(grdAR, 1, 0, float.Parse(grdAR[1, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 1, result);
                return false;
            }

            result = accountValid(grdAR, 2, 3, float.Parse(grdAR[2, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 2, result);
                return false;
            }

            result = accountValid(grdAR, 3, 6, float.Parse(grdAR[3, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 3, result);
                return false;
            }

            result = accountValid(grdAR, 4, 6, float.Parse(grdAR[4, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 4, result);
                return false;
            }

            result = accountValid(grdAR, 5, 6, float.Parse(grdAR[5, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 5, result);
                return false;
            }

            result = accountValid(grdAR, 6, 6, float.Parse(grdAR[6, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 6, result);
                return false;
            }

            result = accountValid(grdAR, 7, 9, float.Parse(grdAR[7, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAR, 7, result);
                return false;
            }

            // ---------------AP VERIFICATION-------------------------

            result = accountValid(grdAP, 0, 3, float.Parse(grdAP[0, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAP, 0, result);
                return false;
            }

            result = accountValid(grdAP, 1, 3, float.Parse(grdAP[1, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAP, 1, result);
                return false;
            }

            result = accountValid(grdAP, 2, 3, float.Parse(grdAP[2, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdAP, 2, result);
                return false;
            }

            // ---------------INVENTORY VERIFICATION-------------------------

            result = accountValid(grdInventory, 0, 0, float.Parse(grdInventory[0, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdInventory, 0, result);
                return false;
            }

            result = accountValid(grdInventory, 1, 7, float.Parse(grdInventory[1, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdInventory, 1, result);
                return false;
            }

            result = accountValid(grdInventory, 2, 7, float.Parse(grdInventory[2, 2].ToString()));
            if (result != 0)
            {
                displayMessage(grdInventory, 2, result);
                return false;
            }

            // Duplicates are checked last and across all three grids together, so the same number
            // in an AR row and an Inventory row is rejected as well. Unlike the other failures, no
            // row is highlighted.
            if (!checkForDuplication()) {

                MessageBox.Show(Properties.Resources.messageDuplicateAccounts, Presentation_Layer.ErrorMessages.messageBoxWarning, MessageBoxButtons.OK,
                        MessageBoxIcon.Error);

                return false;
            
            }
            
            return true;
        }
        #endregion

        #region Styles Functions

        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid) {
            // Styles.Add registers a named style on this grid only, which is why initStyles calls
            // it once per grid.
            C1.Win.C1FlexGrid.CellStyle s = grid.Styles.Add("EnterCell");

            //set desired properties
            s.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            C1.Win.C1FlexGrid.CellStyle s = grid.Styles.Add("LeaveCell");

            //set desired properties
            s.BackColor = Color.White;
        }

        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // The highlight always goes on column 1 of the current row, whichever column is
            // current, so the name cell marks the active row. The solid focus rectangle is shown
            // only when column 1 itself is current.
            grid.SetCellStyle(grid.Row, 1, "EnterCell");

            if (grid.Col == 1)
            {
                grid.FocusRect = FocusRectEnum.Solid;
            }
            else {
                grid.FocusRect = FocusRectEnum.None;
            }
        }

        private void inactiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Restores white on column 1 of the current row. The focus rectangle is turned off
            // only when column 1 is current; otherwise FocusRect is left unchanged.
            grid.SetCellStyle(grid.Row, 1, "LeaveCell");

            if (grid.Col == 1)
            {
                grid.FocusRect = FocusRectEnum.None;
            }
        }

        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            // Unlike the one-argument overload, this paints an explicit cell and does not touch
            // FocusRect.
            grid.SetCellStyle(row, col, "EnterCell");
        }
        #endregion

        #region Events of Reserved Accounts, Save, Close...

        /// <summary>
        /// The designer wires this handler to all three grids; the cast assumes the sender is
        /// always a C1FlexGrid.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        /// <summary>
        /// Paired with EnterCell so that only the active row's name cell stays highlighted as the
        /// user moves between rows.
        /// </summary>
        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        /// <summary>
        /// Event click button cancel
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes without saving, so any edits in the grids are discarded.
            Close();
        }

        /// <summary>
        /// Event click button save
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            // Nothing is written unless verifyEntries passes; on failure the form stays open with
            // the problem row highlighted. On success, chart entries go to the controller only if
            // at least one row qualified, a message reports whether any were added, and the form
            // closes.
            List<WindowsApplication_GL.Business_Layer.ChartOfAccountsTable> SaveRA = null;
            WindowsApplication_GL.Business_Layer.ReservedAccountsGLTable r = null;                

            if (verifyEntries())
            {
                r = saveReservedAccounts();
                SaveRA = saveRAinCOA();
                
                // Skips the controller call when the list is empty, so a Save with no checked rows
                // writes no chart entries.
                if(SaveRA.Count != 0)
                    glc.saveGLChartOfAccounts(SaveRA);

                if (SaveRA.Count != 0)
                {
                    MessageBox.Show(Properties.Resources.messageRAEdited, Presentation_Layer.ErrorMessages.messageBoxSuccesfulCurrency, MessageBoxButtons.OK,
                        MessageBoxIcon.Information);

                        
                }
                else
                {
                    MessageBox.Show(Properties.Resources.messageRAnotEdited, Presentation_Layer.ErrorMessages.messageBoxWarningCurrency, MessageBoxButtons.OK,
                        MessageBoxIcon.Information);
                    
                }

                // Close runs after either message, so a Save that passes validation always ends
                // the dialog.
                Close();
            }

        }
      
        /// <summary>
        /// Clears the active-row highlight when focus moves to another control, so only the focused
        /// grid shows one. The AP and Inventory handlers below do the same for their grids.
        /// </summary>
        private void grdAR_Leave(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }
        private void grdAP_Leave(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }
        private void grdInventory_Leave(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

      
        #endregion



    }
}
