/*
 * A Windows Forms screen that lists accounts-payable check payments for one checking account and
 * date range in a grid, and lets the user tick rows to delete, print or view their details. The
 * constructor loads the accounts, sets the range to the current month and fills the grid. Any
 * change to a date or the account runs inputOk and then reloads the grid. Deleting returns each
 * paid amount to its ledger entry, removes the payment's detail rows and then the payment itself.
 * The combo's Text is the key used to find the account in mainCheckingAccounts, matched by
 * bankName.
 */
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Input;
using System.Collections.Generic;
using System;
using System.Text;
using System.Windows.Forms;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPCheckMaintenance : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// All data access goes through this controller: loading accounts, payments, details and
        /// ledger entries, and the updates and deletes.
        /// </summary>
        private APController apc;
        /// <summary>
        /// Filled from the controller; populateGrdCheck and printCheckHandler look up the first
        /// entry whose bankName equals the combo text.
        /// </summary>
        private List<MainCheckingAccounts> mainCheckingAccounts;
        /// <summary>
        /// Set only by initForm; the grid query reads the date controls, not these fields.
        /// </summary>
        private DateTime? fromDate;
        private DateTime? toDate;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCheck;
        private C1.Win.C1List.C1Combo cmbCheckingAccount;
        private C1.Win.C1Input.C1Button btnDelete;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnCancel;
        private System.Windows.Forms.Label lblTo;
        private C1.Win.C1Input.C1DateEdit dateTo;
        private C1.Win.C1Input.C1DateEdit dateFrom;
        private System.Windows.Forms.Label lblSelectTime;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1Input.C1Button btnCheckDetails;

        public frmAPCheckMaintenance()
        {
            // The order matters: apc must exist before initData, the controls must exist before
            // initForm writes to them, and initForm must set the dates and the combo text before
            // populateGrdCheck reads them.
            apc = new APController();
            mainCheckingAccounts = null;
            fromDate = null;
            toDate = null;

            InitializeComponent();

            initData();
            initForm();
            populateGrdCheck();
        }

        public void initData()
        {
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
        }

        public void initForm()
        {
            DateTime d = DateTime.Today;

            // The range covers the whole current month; in a leap-year February, DaysInMonth
            // returns 29, so it runs from the 1st to the 29th.
            fromDate = new DateTime(d.Year, d.Month, 1);
            toDate = new DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month));

            dateFrom.Value = fromDate.Value;
            dateTo.Value = toDate.Value;


            initCmbCheckingAccount();
        }

        private void initCmbCheckingAccount()
        {
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
            cmbCheckingAccount.DataSource = mainCheckingAccounts;

            // Hides the id column so the dropdown shows only bank names.
            cmbCheckingAccount.Splits[0].DisplayColumns["id"].Visible = false;

            // The visible text is the bank name, which is the value matched against
            // mainCheckingAccounts elsewhere.
            cmbCheckingAccount.ValueMember = "bankName";

            cmbCheckingAccount.ColumnHeaders = false;
            cmbCheckingAccount.ExtendRightColumn = true;
            cmbCheckingAccount.DropDownWidth = 130;

            // With no accounts the combo stays blank, so inputOk will reject any reload until one
            // is chosen.
            if (mainCheckingAccounts.Count > 0) cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
        }

        public void populateGrdCheck()
        {
            // Both dates are reduced to midnight, dropping any time of day held by the controls.
            DateTime dateFrom1 = convertToDateTime(dateFrom);
            DateTime dateTo1 = convertToDateTime(dateTo);
            
            string bankAccountNumber = string.Empty;
            // If no account matches, the payment query gets an empty string as the account number.
            MainCheckingAccounts m = mainCheckingAccounts.Find(i => i.bankName == cmbCheckingAccount.Text);
            if (m != null) bankAccountNumber = m.id.ToString();
            List<APPayments> payments = apc.populateAPPayments(dateFrom1, dateTo1, bankAccountNumber);

            deleteRowsFromGrid();

            // Row 0 is the header (the designer sets Rows.Count to 1), so data starts at row 1.
            int row = 1;
            // Redraw is turned off while filling so the grid repaints once at the end.
            grdCheck.Redraw = false;

            foreach (APPayments p in payments)
            {
                // The grid holds only the header here, so with 3 payments rows are added while
                // Rows.Count is 1, 2 and 3, giving a header plus 3 data rows.
                if (payments.Count >= grdCheck.Rows.Count) grdCheck.Rows.Add();
                grdCheck[row, "checkNumber"] = p.checkNumber;
                grdCheck[row, "vendorName"] = p.vendorName;
                grdCheck[row, "checkDate"] = p.checkDate;
                grdCheck[row, "postedGL"] = p.postedGL;
                // The amount is stored as a currency string; getPaymentInfoFromGrdCheck parses it
                // back with NumberStyles.Currency under the same culture.
                grdCheck[row, "amtToPay"] = p.amtToPay.ToString("c");
                grdCheck[row, "id"] = p.id;
                // Not selected until the user checks it; the buttons read every row's tick as a bool.
                grdCheck[row, "selected"] = false;

                row++;
            }
            grdCheck.Redraw = true;
            grdCheck.Select(grdCheck.Row, grdCheck.Col);
        }

        /// <summary>
        /// Rebuilds the date from year, month and day only. The cast requires Value to hold a
        /// DateTime; event paths call inputOk first, and the constructor runs after initForm has
        /// set both values.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Walks the rows in grid order. The first ticked row already posted to the General Ledger
        /// shows a warning and stops the loop, so ticked rows above it have already been deleted
        /// and rows below it are left untouched.
        /// </summary>
        private void DeleteCheckHandler()
        {
            for (int rowIndex = 1; rowIndex < grdCheck.Rows.Count; rowIndex++)
            {
                if (grdCheck[rowIndex, "id"] != null)
                {
                    // Both the selected and postedGL cells must hold bools for these casts.
                    if ((bool)grdCheck[rowIndex, "selected"] && (bool)grdCheck[rowIndex, "postedGL"])
                    {
                        string checkNumber = (string)grdCheck[rowIndex, "checkNumber"];
                        MessageBox.Show("Check number " + checkNumber + " has already been posted to General Ledger. Could not delete this check.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        return;
                    }

                    bool delete = (bool)grdCheck[rowIndex, "selected"];
                    if (delete)
                    {
                        long id = long.Parse((grdCheck[rowIndex, "id"]).ToString());
                        
                        APPayments payment = apc.populateAPPayments(id);
                        List<APPaymentDetails> paymentDetails = apc.populateAPPaymentsDetailsByIdAPPayments(id);

                        // Each detail's paid amount is added back to its ledger entry, which is
                        // marked unpaid; a balance of 0 with amtPaid 250 becomes 250. The detail
                        // is deleted before the payment itself.
                        foreach (APPaymentDetails d in paymentDetails)
                        {
                            APLedger apLedger = apc.populateAPLedger(d.idAPLedger);
                            // A detail whose ledger entry is not found is still deleted, with no
                            // balance change.
                            if (apLedger != null)
                            {
                                apLedger.balance += d.amtPaid;
                                apLedger.paid = false;
                                apc.UpdateAPLedger(apLedger);
                            }
                            apc.deleteAPPaymentDetails(d.id);
                        }
                        apc.deleteAPPayments(payment.id);
                    }
                }
            }
        }

        private void deleteRowsFromGrid()
        {
            // Keeps row 0, the header, and removes every data row.
            if (grdCheck.Rows.Count > 1) grdCheck.Rows.RemoveRange(1, grdCheck.Rows.Count - 1);
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Checks the fields in order; the first empty one shows a message, takes focus and returns
        /// false.
        /// </summary>
        private bool inputOk()
        {
            if (dateFrom.Text == string.Empty)
            {
                MessageBox.Show("Please enter Date From value.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateFrom.Focus();
                return false;
            }
            else if (dateTo.Text == string.Empty)
            {
                MessageBox.Show("Please enter Date To value.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateTo.Focus();
                return false;
            }
            else if (cmbCheckingAccount.Text == string.Empty)
            {
                MessageBox.Show("Please select your Checking account.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCheckingAccount.Focus();
                return false;
            }
            return true;
        }

        private void dateFrom_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter moves focus to the other date, reloads if the input is valid, and is marked
            // handled so no further key processing occurs.
            if (e.KeyChar == '\r')
            {
                dateTo.Focus();
                if (inputOk()) populateGrdCheck();
                e.Handled = true;
            }
        }

        private void dateFrom_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (inputOk()) populateGrdCheck();
        }

        private void dateTo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                dateFrom.Focus();
                if (inputOk()) populateGrdCheck();
                e.Handled = true;
            }
        }

        private void dateTo_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (inputOk()) populateGrdCheck();
        }

        /// <summary>
        /// Unlike the date handlers, Enter here neither moves focus nor is marked handled.
        /// </summary>
        private void cmbCheckingAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (inputOk()) populateGrdCheck();
            }
        }

        private void cmbCheckingAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (inputOk()) populateGrdCheck();
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            // A count of 1 means only the header row is present.
            if (grdCheck.Rows.Count == 1)
            {
                MessageBox.Show("There are no checks to delete during this time frame.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (!SelectedEntry())
            {
                MessageBox.Show("Please select the check number with a check mark that you would like to delete.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                DeleteCheckHandler();
                // Reloads so the grid no longer shows the deleted checks.
                populateGrdCheck();
            }
        }

        /// <summary>
        /// Expects month/day/year separated by slashes. Fewer than three parts throw an index
        /// error, non-numeric parts a FormatException, and an impossible date an
        /// ArgumentOutOfRangeException.
        /// </summary>
        private DateTime ParseMonthDayYear(string date)
        {
            string[] dateArr = date.Split('/');

            int year = 0;
            int month = 0;
            int day = 0;

            month = int.Parse(dateArr[0]);
            day = int.Parse(dateArr[1]);
            year = int.Parse(dateArr[2]);

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Builds a new APPayments from each ticked row that has an id, reading values back from
        /// the grid cells rather than from the database.
        /// </summary>
        private List<APPayments> getPaymentInfoFromGrdCheck()
        {
            List<APPayments> ps = new List<APPayments>();
            APPayments p = null;

            for (int rowIndex = 1; rowIndex < grdCheck.Rows.Count; rowIndex++)
            {
                if (grdCheck[rowIndex, "id"] != null)
                {
                    bool select = (bool)grdCheck[rowIndex, "selected"];
                    if (select)
                    {
                        p = new APPayments();
                        p.checkNumber = (grdCheck[rowIndex, "checkNumber"]).ToString();
                        p.vendorName = (grdCheck[rowIndex, "vendorName"]).ToString();
                        p.checkDate = Convert.ToDateTime((grdCheck[rowIndex, "checkDate"]).ToString().ToString());
                        p.checkDateString = Convert.ToDateTime((grdCheck[rowIndex, "checkDate"]).ToString()).ToShortDateString();
                        // Reverses the currency formatting from populateGrdCheck, so a value shown
                        // as "$1,234.50" under a dollar culture becomes 1234.50.
                        p.amtToPay = decimal.Parse((grdCheck[rowIndex, "amtToPay"]).ToString(), System.Globalization.NumberStyles.Currency);
                        p.id = long.Parse((grdCheck[rowIndex, "id"]).ToString());
                        // idTemp equals id, so detail rows can be paired with their payment
                        // through idTempAPPayments.
                        p.idTemp = p.id;

                        ps.Add(p);
                    }
                }
            }
            return ps;
        }

        /// <summary>
        /// For each ticked payment, copies the fields of its stored detail rows into new
        /// APPaymentDetails objects, linking each one through idTempAPPayments. It then passes the
        /// payments, the details and the account matched by the combo text to the constructor of
        /// frmAPPrintChecks.
        /// </summary>
        private void printCheckHandler()
        {
            List<APPayments> paymentinfoFromGrdCheck = getPaymentInfoFromGrdCheck();
            List<APPaymentDetails> paymentDetailsInfo = new List<APPaymentDetails>();
            APPaymentDetails pd = null;
            foreach (APPayments pt in paymentinfoFromGrdCheck)
            {
                List<APPaymentDetails> paymentDetails = apc.populateAPPaymentsDetailsByIdAPPayments(pt.id);
                if (paymentDetails.Count > 0)
                {
                    foreach (APPaymentDetails p in paymentDetails)
                    {
                        pd = new APPaymentDetails();
                        pd.amtDiscount = p.amtDiscount;
                        pd.amtDue = p.amtDue;
                        pd.amtPaid = p.amtPaid;
                        pd.description = p.description;
                        pd.idTempAPPayments = p.idAPPayments;
                        pd.invoiceDate = p.invoiceDate;
                        pd.invoiceNumber = p.invoiceNumber;
                        paymentDetailsInfo.Add(pd);
                    }
                }
            }
            MainCheckingAccounts mainCheckingAccountToPrint = mainCheckingAccounts.Find(i => i.bankName == cmbCheckingAccount.Text);
            frmAPPrintChecks frm = new frmAPPrintChecks(paymentinfoFromGrdCheck, paymentDetailsInfo, mainCheckingAccountToPrint);
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (grdCheck.Rows.Count == 1)
            {
                MessageBox.Show("There are no checks to print during this time frame.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (!SelectedEntry())
            {
                MessageBox.Show("Please select the check number with a check mark that you would like to print.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else printCheckHandler();
        }

        /// <summary>
        /// Returns true at the first ticked row that has an id; false when no such row is ticked.
        /// </summary>
        private bool SelectedEntry()
        {
            for (int rowIndex = 1; rowIndex < grdCheck.Rows.Count; rowIndex++)
            {
                if (grdCheck[rowIndex, "id"] != null)
                {
                    bool select = (bool)grdCheck[rowIndex, "selected"];
                    if (select)
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Opens one modal details dialog per ticked check, in grid order; each must be closed
        /// before the next appears, so two ticked checks give two dialogs one after the other.
        /// </summary>
        private void btnCheckDetails_Click(object sender, EventArgs e)
        {
            if (grdCheck.Rows.Count == 1)
            {
                MessageBox.Show("There are no checks during the time frame selected.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (!SelectedEntry())
            {
                MessageBox.Show("Please select a check number with a check mark that you would like to see details for.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                List<APPayments> paymentinfoFromGrdCheck = getPaymentInfoFromGrdCheck();
                
                foreach (APPayments iPayment in paymentinfoFromGrdCheck)
                {
                    // Builds the header line shown in the details dialog, formatting the amount as
                    // currency.
                    string checkStr = "Check #: " + iPayment.checkNumber + ", Vendor Name: " + iPayment.vendorName + ", Amount: " + iPayment.amtToPay.ToString("c");
                    List<APPaymentDetails> lstPaymentDetails = apc.populateAPPaymentsDetailsByIdAPPayments(iPayment.id);

                    frmAPViewCheckDetails frmAPViewCheckDetails = new frmAPViewCheckDetails(checkStr, lstPaymentDetails);
                    frmAPViewCheckDetails.VisualStyle = APGlobalVariables.visualStyle;
                    frmAPViewCheckDetails.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Disposes the designer's component container only on explicit disposal, then lets the
        /// base form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-built layout: grid columns and styles come from resources, the grid starts with
        /// only its header row, and the date, combo and button events are wired to the handlers
        /// above.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPCheckMaintenance));
            this.grdCheck = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.cmbCheckingAccount = new C1.Win.C1List.C1Combo();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.lblTo = new System.Windows.Forms.Label();
            this.dateTo = new C1.Win.C1Input.C1DateEdit();
            this.dateFrom = new C1.Win.C1Input.C1DateEdit();
            this.lblSelectTime = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.btnCheckDetails = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.grdCheck)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateTo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).BeginInit();
            this.SuspendLayout();
            // 
            // grdCheck
            // 
            this.grdCheck.AllowDelete = true;
            this.grdCheck.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdCheck.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCheck.AutoGenerateColumns = false;
            this.grdCheck.ColumnInfo = resources.GetString("grdCheck.ColumnInfo");
            this.grdCheck.ExtendLastCol = true;
            this.grdCheck.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdCheck.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdCheck.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdCheck.Location = new System.Drawing.Point(29, 23);
            this.grdCheck.Name = "grdCheck";
            this.grdCheck.Rows.Count = 1;
            this.grdCheck.Rows.DefaultSize = 20;
            this.grdCheck.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdCheck.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCheck.ShowCursor = true;
            this.grdCheck.Size = new System.Drawing.Size(665, 278);
            this.grdCheck.StyleInfo = resources.GetString("grdCheck.StyleInfo");
            this.grdCheck.TabIndex = 126;
            // 
            // cmbCheckingAccount
            // 
            this.cmbCheckingAccount.AddItemSeparator = ';';
            this.cmbCheckingAccount.AutoCompletion = true;
            this.cmbCheckingAccount.AutoSize = false;
            this.cmbCheckingAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCheckingAccount.Caption = "";
            this.cmbCheckingAccount.CaptionHeight = 23;
            this.cmbCheckingAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckingAccount.ColumnCaptionHeight = 23;
            this.cmbCheckingAccount.ColumnFooterHeight = 23;
            this.cmbCheckingAccount.ContentHeight = 16;
            this.cmbCheckingAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckingAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCheckingAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCheckingAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckingAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckingAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckingAccount.Images"))));
            this.cmbCheckingAccount.ItemHeight = 21;
            this.cmbCheckingAccount.Location = new System.Drawing.Point(551, 331);
            this.cmbCheckingAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckingAccount.MaxDropDownItems = ((short)(10));
            this.cmbCheckingAccount.MaxLength = 32767;
            this.cmbCheckingAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckingAccount.Name = "cmbCheckingAccount";
            this.cmbCheckingAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckingAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckingAccount.Size = new System.Drawing.Size(124, 20);
            this.cmbCheckingAccount.TabIndex = 127;
            this.cmbCheckingAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCheckingAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCheckingAccount_SelectionChangeCommitted);
            this.cmbCheckingAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCheckingAccount_KeyPress);
            this.cmbCheckingAccount.PropBag = resources.GetString("cmbCheckingAccount.PropBag");
            // 
            // btnDelete
            // 
            this.btnDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new System.Drawing.Point(708, 65);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 130;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.BackColor = System.Drawing.Color.Transparent;
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(708, 24);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 129;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(708, 147);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 128;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // lblTo
            // 
            this.lblTo.AutoSize = true;
            this.lblTo.BackColor = System.Drawing.Color.Transparent;
            this.lblTo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTo.Location = new System.Drawing.Point(253, 334);
            this.lblTo.Name = "lblTo";
            this.lblTo.Size = new System.Drawing.Size(23, 15);
            this.lblTo.TabIndex = 134;
            this.lblTo.Text = "To:";
            // 
            // dateTo
            // 
            this.dateTo.AutoSize = false;
            this.dateTo.BackColor = System.Drawing.Color.White;
            this.dateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateTo.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateTo.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateTo.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateTo.DisplayFormat.EmptyAsNull = true;
            this.dateTo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateTo.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateTo.EditFormat.EmptyAsNull = true;
            this.dateTo.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateTo.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateTo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateTo.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateTo.Location = new System.Drawing.Point(289, 331);
            this.dateTo.Name = "dateTo";
            this.dateTo.ParseInfo.Inherit = ((C1.Win.C1Input.ParseInfoInheritFlags)(((((((C1.Win.C1Input.ParseInfoInheritFlags.CaseSensitive | C1.Win.C1Input.ParseInfoInheritFlags.FormatType) 
            | C1.Win.C1Input.ParseInfoInheritFlags.CustomFormat) 
            | C1.Win.C1Input.ParseInfoInheritFlags.NullText) 
            | C1.Win.C1Input.ParseInfoInheritFlags.ErrorMessage) 
            | C1.Win.C1Input.ParseInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.ParseInfoInheritFlags.TrimEnd)));
            this.dateTo.Size = new System.Drawing.Size(124, 20);
            this.dateTo.TabIndex = 133;
            this.dateTo.Tag = null;
            this.dateTo.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateTo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateTo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateTo.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateTo_DropDownClosed);
            this.dateTo.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateTo_KeyPress);
            // 
            // dateFrom
            // 
            this.dateFrom.AutoSize = false;
            this.dateFrom.BackColor = System.Drawing.Color.White;
            this.dateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateFrom.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateFrom.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateFrom.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DisplayFormat.EmptyAsNull = true;
            this.dateFrom.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateFrom.EditFormat.EmptyAsNull = true;
            this.dateFrom.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateFrom.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateFrom.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.Location = new System.Drawing.Point(128, 331);
            this.dateFrom.Name = "dateFrom";
            this.dateFrom.Size = new System.Drawing.Size(124, 20);
            this.dateFrom.TabIndex = 132;
            this.dateFrom.Tag = null;
            this.dateFrom.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateFrom.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateFrom.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateFrom_DropDownClosed);
            this.dateFrom.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateFrom_KeyPress);
            // 
            // lblSelectTime
            // 
            this.lblSelectTime.AutoSize = true;
            this.lblSelectTime.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectTime.Location = new System.Drawing.Point(26, 334);
            this.lblSelectTime.Name = "lblSelectTime";
            this.lblSelectTime.Size = new System.Drawing.Size(95, 15);
            this.lblSelectTime.TabIndex = 131;
            this.lblSelectTime.Text = "Select Time:";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(433, 334);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(120, 15);
            this.label1.TabIndex = 135;
            this.label1.Text = "Checking Account";
            // 
            // btnCheckDetails
            // 
            this.btnCheckDetails.BackColor = System.Drawing.Color.Transparent;
            this.btnCheckDetails.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCheckDetails.Location = new System.Drawing.Point(708, 106);
            this.btnCheckDetails.Name = "btnCheckDetails";
            this.btnCheckDetails.Size = new System.Drawing.Size(110, 35);
            this.btnCheckDetails.TabIndex = 136;
            this.btnCheckDetails.Text = "View Check Details";
            this.btnCheckDetails.UseVisualStyleBackColor = true;
            this.btnCheckDetails.Click += new System.EventHandler(this.btnCheckDetails_Click);
            // 
            // frmAPCheckMaintenance
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(836, 405);
            this.Controls.Add(this.btnCheckDetails);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblTo);
            this.Controls.Add(this.dateTo);
            this.Controls.Add(this.dateFrom);
            this.Controls.Add(this.lblSelectTime);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.cmbCheckingAccount);
            this.Controls.Add(this.grdCheck);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPCheckMaintenance";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Check Maintenance";
            ((System.ComponentModel.ISupportInitialize)(this.grdCheck)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateTo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

    }
}
