/*
 * Collects the options for printing blank checks: a checking account, a check date, a check number
 * and how many checks to print. It turns them into one GLPrintChecksTable row and passes it to
 * frmGLPrintBlankCheck, either to print or, with checkPreview set, to preview. The constructor
 * builds the controls, then initForm loads the checking accounts and fills the combo. Validation
 * and row building both search that list for the account whose bankName equals the combo text.
 * Each button click runs verifyFrm, then cleans and checks the check number, and only then calls
 * setUpDataForCheck.
 */
#region Using Directives
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using WELSANOR;
#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmGLPrintBlankCheckOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Entity
        /// <summary>
        /// Business-layer controller; this form uses it in initForm to load the checking accounts
        /// and the GL setup.
        /// </summary>
        GLController glc = new GLController();

        /// <summary>
        /// Loaded once in initForm and never reloaded. It is the combo's data source and the lookup
        /// that validation and setUpDataForCheck search by bankName, so accounts added while the
        /// form is open are not seen.
        /// </summary>
        private List<MainCheckingAccountsTable> mainCheckingAccounts = null;

        private GLSetupTable glSetup = null;
        #endregion

        #region Controls
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1List.C1Combo cmbCheckingAccount;
        private C1.Win.C1Input.C1Label lblCheckingAccount;
        private C1.Win.C1Input.C1DateEdit dtCheckDate;
        private C1.Win.C1Input.C1Label lblCheckDate;
        private C1.Win.C1Input.C1TextBox txtCheckNumber;
        private C1.Win.C1Input.C1Label lblCheckNumber;
        private C1.Win.C1Input.C1TextBox txtNumberOfChecksToPrint;
        private C1.Win.C1Input.C1Label lblInvoiceNumber;
        private C1.Win.C1Input.C1Button btnCheckPreview;
        #endregion

        #region Windows Id Constructor
        /// <summary>
        /// InitializeComponent must run before initForm, because initForm writes to the controls it
        /// creates.
        /// </summary>
        public frmGLPrintBlankCheckOptions()
        {
            //
            // Required for Windows Form Designer support.
            //
            InitializeComponent();
            initForm();
        }
        #endregion

        #region Form Resources

        /// <summary>
        /// Loads the data and resets the inputs, so the form always opens with no date, no check
        /// number, a count of 1 and focus on the account combo.
        /// </summary>
        private void initForm()
        {
            mainCheckingAccounts = glc.populateMainCheckingAccounts();
            glSetup = glc.populateGLSetup();
            // Setting DBNull replaces the fixed date the designer assigns, so the date field
            // starts empty.
            dtCheckDate.Value = DBNull.Value;
            txtCheckNumber.Text = string.Empty;
            txtNumberOfChecksToPrint.Text = "1";
            initCmbCheckingAccount();
            this.cmbCheckingAccount.Select();
            cmbCheckingAccount.Focus();
        }

        /// <summary>
        /// Binds the account list to the combo and hides each listed column, so bankName is left to
        /// show in the drop-down. A column name must match a property of MainCheckingAccountsTable,
        /// or the DisplayColumns lookup fails when the form opens.
        /// </summary>
        private void initCmbCheckingAccount()
        {
            cmbCheckingAccount.DataSource = mainCheckingAccounts;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatAP"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatPR"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["lastCheckNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo1"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo2"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo3"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo4"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo5"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo1"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo2"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo3"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo4"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo5"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["routingNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["idChartOfAccounts"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["oldAccountID"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountBalance"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkMICR"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkPrintDollarSign"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["changedDate"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["glSignatureId"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["glSpecialCheck"].Visible = false;
            // Because ValueMember is bankName, the code treats the combo text as a bank name and
            // matches it against mainCheckingAccounts.
            cmbCheckingAccount.ValueMember = "bankName";
            cmbCheckingAccount.ColumnHeaders = false;
            cmbCheckingAccount.ExtendRightColumn = true;
            cmbCheckingAccount.DropDownWidth = 130;
            // With exactly one account it is preselected. With zero or several accounts the combo
            // stays blank until the user picks one.
            if (mainCheckingAccounts.Count == 1) cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
        }

        /// <summary>
        /// Builds the single row that frmGLPrintBlankCheck receives. It expects verifyFrm to have
        /// passed first: that guarantees Find returns an account and the count text parses.
        /// </summary>
        private List<GLPrintChecksTable> setUpDataForCheck()
        {
            MainSecurityManager securityManager = new MainSecurityManager();
            List<GLPrintChecksTable> glPrintChecks = new List<GLPrintChecksTable>();
            GLPrintChecksTable row = new GLPrintChecksTable();
            MainCheckingAccountsTable selMainCheckingAccountsTable = mainCheckingAccounts.Find(i => i.bankName == cmbCheckingAccount.Text);
            row.businessName = selMainCheckingAccountsTable.compInfo1;
            // The address lines are joined with comma and tab, so "A", "B", "C" becomes
            // "A,\tB,\tC".
            row.businessAddress = selMainCheckingAccountsTable.compInfo2 + ",\t" + selMainCheckingAccountsTable.compInfo3 +
                                  ",\t" + selMainCheckingAccountsTable.compInfo4;
            row.bankName = selMainCheckingAccountsTable.bankInfo1;
            row.bankAddress = selMainCheckingAccountsTable.bankInfo2 + ",\t" + selMainCheckingAccountsTable.bankInfo3 +
                              ",\t" + selMainCheckingAccountsTable.bankInfo4;
            row.checkFormat = selMainCheckingAccountsTable.checkFormatAP;
            // A signature id of 0 is treated as none, and idMainSignature keeps its default.
            if (selMainCheckingAccountsTable.glSignatureId != 0)
                row.idMainSignature = selMainCheckingAccountsTable.glSignatureId;
            // Formats 4 through 7 are the same set for which the click handlers require a check
            // number. That guarantees the text wrapped here is not empty.
            if (row.checkFormat >= 4 && row.checkFormat <= 7)
            {
                // Puts the ⑈ character on both sides of the check number, so "1234" becomes
                // "⑈1234⑈".
                row.checkNumberMICR = "⑈" + this.txtCheckNumber.Text + "⑈";
                // Routing and account numbers are stored encrypted and are decrypted with the
                // VeltaTec.flipFlop key. They are only decrypted for formats that print
                // them.
                row.routingNumberMICR = securityManager.StringDecrypt(selMainCheckingAccountsTable.routingNumber, VeltaTec.flipFlop);
                // Dashes are removed from the decrypted routing number, so "123-456-789" becomes
                // "123456789". The account number is used as decrypted.
                row.routingNumberMICR = row.routingNumberMICR.Replace("-", "");
                row.bankAccountNumberMICR = securityManager.StringDecrypt(selMainCheckingAccountsTable.accountNumber, VeltaTec.flipFlop);
            }
            row.checkNumber = this.txtCheckNumber.Text;
            row.checkDate = this.dtCheckDate.Text;
            // Parse does not fail when reached through the buttons, because
            // isNumberOfChecksToPrintInvalid has already required a positive integer.
            row.numberOfChecks = Int32.Parse(this.txtNumberOfChecksToPrint.Text);
            glPrintChecks.Add(row);
            return glPrintChecks;
        }

        #endregion

        #region Form Events

        #region ColorBackground

        /// <summary>
        /// Shared Enter handler for the four inputs. It tints whichever one has focus; a combo is
        /// tinted through EditorBackColor, the other controls through BackColor.
        /// </summary>
        private void colorBackground_Enter(Object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Shared Leave handler that puts each input back to white. It mirrors the Enter handler
        /// type by type.
        /// </summary>
        private void colorBackground_Leave(Object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        #endregion

        #region kyUp

       /// <summary>
       /// Enter (character 13) moves focus along the chain account, date, check number, count,
       /// Print button. Setting Handled stops the control from processing the key further.
       /// </summary>
       private void cmbCheckingAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                dtCheckDate.Focus();
                e.Handled = true;
            }
        }

        private void dtCheckDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtCheckNumber.Focus();
                e.Handled = true;
            }
        }

        private void txtCheckNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtNumberOfChecksToPrint.Focus();
                e.Handled = true;
            }
        }

        private void txtNumberOfChecksToPrint_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                btnPrint.Focus();
                e.Handled = true;
            }
        }

        #endregion

        #region Button Click
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Only flags text that matches no account. An empty combo passes here and is caught by
        /// isCmbCheckingAccountEmpty. The bankName comparison is exact and case-sensitive.
        /// </summary>
        private bool isCmbCheckingAccountInvalid()
        {
            MainCheckingAccountsTable selMainCheckingAccountsTable = null;
            if (cmbCheckingAccount.Text != "")
            {
                selMainCheckingAccountsTable = mainCheckingAccounts.Find(i => i.bankName == cmbCheckingAccount.Text);
                if (selMainCheckingAccountsTable == null)
                {
                    MessageBox.Show("Please select a valid Checking Account.", "Invalid Value",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCheckingAccount.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Rejects text that is not an integer and any value of 0 or less. For example "abc", "0"
        /// and "-2" fail, and "3" passes.
        /// </summary>
        private bool isNumberOfChecksToPrintInvalid()
        {
            int numberOfChecks;
            if (!Int32.TryParse(txtNumberOfChecksToPrint.Text, out numberOfChecks) || numberOfChecks <= 0)
            {
                MessageBox.Show("Please select a valid Number of Checks to Print.", "Invalid Value",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtNumberOfChecksToPrint.Focus();
                return true;
            }
            else return false;
        }

        /// <summary>
        /// Stops the user when no account has been chosen.
        /// </summary>
        private bool isCmbCheckingAccountEmpty()
        {
            if (cmbCheckingAccount.Text.Equals(""))
            {
                MessageBox.Show("Please select a Checking Account to continue.", "Required Field",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCheckingAccount.Focus();
                return true;
            }
            else return false;
        }

        /// <summary>
        /// Form validation
        /// </summary>
        /// <returns>bool</returns>
        private bool verifyFrm()
        {
            // Returns true when the form is invalid. The checks stop at the first failure, so the
            // user sees one message and focus goes to that field.
            if (isCmbCheckingAccountInvalid()) return true;
            else if (isCmbCheckingAccountEmpty()) return true;
            else if (isNumberOfChecksToPrintInvalid()) return true;
            else return false;
        }

        /// <summary>
        /// Each step returns early with a message, so setUpDataForCheck only runs on input that
        /// passed every check.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            //Clean checkNumber, it must be only numbers
            if (verifyFrm()) return;
            // The stripped text is written back into the text box, so the user sees it and
            // setUpDataForCheck reads it. For example "001-234" becomes "001234" before the digit
            // check.
            txtCheckNumber.Text = txtCheckNumber.Text.Replace("-", string.Empty);
            if (txtCheckNumber.Text != string.Empty)
            {
                // An empty check number skips the digit check here. It is rejected below only for
                // formats 4 through 7.
                if (!IsDigitsOnly(txtCheckNumber.Text))
                {
                    MessageBox.Show("The check number cannot have characters, only numbers are allowed.", 
                        "Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    txtCheckNumber.Focus();
                    return;
                }
            }
            
            //En el formato de check es requerido el checknumber
            MainCheckingAccountsTable mainCheckingAccountsTableSelected = mainCheckingAccounts.Find
                    (i => i.bankName == cmbCheckingAccount.Text);
            if (mainCheckingAccountsTableSelected != null)
            {

                // The same formats 4 through 7 are the ones for which setUpDataForCheck builds the
                // MICR fields from the check number.
                if (mainCheckingAccountsTableSelected.checkFormatAP == 4 || mainCheckingAccountsTableSelected.checkFormatAP == 5 || 
                    mainCheckingAccountsTableSelected.checkFormatAP == 6 || mainCheckingAccountsTableSelected.checkFormatAP == 7)
                {
                    if (txtCheckNumber.Text == string.Empty)
                    {
                        MessageBox.Show("You must enter a Check Number for the selected Checking Account.", 
                            "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        txtCheckNumber.Focus();
                        return;
                    }
                }
            }

            List<GLPrintChecksTable> glPrintChecks = setUpDataForCheck();
            // The row list is handed to frmGLPrintBlankCheck through its constructor.
            frmGLPrintBlankCheck frm = new frmGLPrintBlankCheck(glPrintChecks);
        }

        /// <summary>
        /// Accepts only the ASCII characters 0 through 9. An empty string returns true, which is
        /// why callers test for empty text first.
        /// </summary>
        private bool IsDigitsOnly(string str)
        {
            foreach (char c in str)
            {
                if (c < '0' || c > '9')
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Runs the same validation sequence as btnPrint_Click. The only difference is that the row
        /// is marked as a preview.
        /// </summary>
        private void btnCheckPreview_Click(object sender, EventArgs e)
        {
            //Clean checkNumber, it must be only numbers
            if (verifyFrm()) return;
            txtCheckNumber.Text = txtCheckNumber.Text.Replace("-", string.Empty);
            if (txtCheckNumber.Text != string.Empty)
            {
                if (!IsDigitsOnly(txtCheckNumber.Text))
                {
                    MessageBox.Show("The check number cannot have characters, only numbers are allowed.",
                        "Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    txtCheckNumber.Focus();
                    return;
                }
            }
            //En el formato de check es requerido el checknumber
            MainCheckingAccountsTable mainCheckingAccountsTableSelected = mainCheckingAccounts.Find
                    (i => i.bankName == cmbCheckingAccount.Text);
            if (mainCheckingAccountsTableSelected != null)
            {

                if (mainCheckingAccountsTableSelected.checkFormatAP == 4 || mainCheckingAccountsTableSelected.checkFormatAP == 5 ||
                    mainCheckingAccountsTableSelected.checkFormatAP == 6 || mainCheckingAccountsTableSelected.checkFormatAP == 7)
                {
                    if (txtCheckNumber.Text == string.Empty)
                    {
                        MessageBox.Show("You must enter a Check Number for the selected Checking Account.",
                            "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        txtCheckNumber.Focus();
                        return;
                    }
                }
            }
            List<GLPrintChecksTable> glPrintChecks = setUpDataForCheck();
            // Index 0 is the only row setUpDataForCheck creates.
            glPrintChecks[0].checkPreview = true;
            frmGLPrintBlankCheck frm = new frmGLPrintBlankCheck(glPrintChecks);
        }
        #endregion
        #endregion

        #region Windows Form Designer generated code

        /// <summary>
        /// Releases the designer component container along with the form.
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
        /// Designer layout. It also wires the shared Enter and Leave tint handlers and each
        /// KeyPress focus handler to the four inputs, and the Click handler to each of the three
        /// buttons.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLPrintBlankCheckOptions));
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.cmbCheckingAccount = new C1.Win.C1List.C1Combo();
            this.lblCheckingAccount = new C1.Win.C1Input.C1Label();
            this.dtCheckDate = new C1.Win.C1Input.C1DateEdit();
            this.lblCheckDate = new C1.Win.C1Input.C1Label();
            this.txtCheckNumber = new C1.Win.C1Input.C1TextBox();
            this.lblCheckNumber = new C1.Win.C1Input.C1Label();
            this.txtNumberOfChecksToPrint = new C1.Win.C1Input.C1TextBox();
            this.lblInvoiceNumber = new C1.Win.C1Input.C1Label();
            this.btnCheckPreview = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtCheckDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNumberOfChecksToPrint)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceNumber)).BeginInit();
            this.SuspendLayout();
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(12, 45);
            this.inputPanelAddNewGlEntries.Name = "inputPanelAddNewGlEntries";
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(546, 171);
            this.inputPanelAddNewGlEntries.TabIndex = 175;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(448, 222);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 176;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnPrint.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(313, 222);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 177;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // cmbCheckingAccount
            // 
            this.cmbCheckingAccount.AddItemSeparator = ';';
            this.cmbCheckingAccount.AutoCompletion = true;
            this.cmbCheckingAccount.AutoSize = false;
            this.cmbCheckingAccount.Caption = "";
            this.cmbCheckingAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckingAccount.ContentHeight = 14;
            this.cmbCheckingAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckingAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCheckingAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCheckingAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckingAccount.EditorFont = new System.Drawing.Font("Segoe UI", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckingAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckingAccount.Images"))));
            this.cmbCheckingAccount.Location = new System.Drawing.Point(233, 71);
            this.cmbCheckingAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckingAccount.MaxDropDownItems = ((short)(5));
            this.cmbCheckingAccount.MaxLength = 32767;
            this.cmbCheckingAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckingAccount.Name = "cmbCheckingAccount";
            this.cmbCheckingAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckingAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckingAccount.Size = new System.Drawing.Size(263, 20);
            this.cmbCheckingAccount.TabIndex = 179;
            this.cmbCheckingAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCheckingAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCheckingAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCheckingAccount_KeyPress);
            this.cmbCheckingAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCheckingAccount.PropBag = resources.GetString("cmbCheckingAccount.PropBag");
            // 
            // lblCheckingAccount
            // 
            this.lblCheckingAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckingAccount.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckingAccount.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckingAccount.ForeColor = System.Drawing.Color.Black;
            this.lblCheckingAccount.Location = new System.Drawing.Point(71, 71);
            this.lblCheckingAccount.Name = "lblCheckingAccount";
            this.lblCheckingAccount.Size = new System.Drawing.Size(125, 20);
            this.lblCheckingAccount.TabIndex = 178;
            this.lblCheckingAccount.Tag = null;
            this.lblCheckingAccount.Text = "Checking Account:";
            this.lblCheckingAccount.TextDetached = true;
            this.lblCheckingAccount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dtCheckDate
            // 
            this.dtCheckDate.AutoSize = false;
            this.dtCheckDate.BackColor = System.Drawing.Color.White;
            this.dtCheckDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dtCheckDate.Calendar.Font = new System.Drawing.Font("Segoe UI", 8F);
            this.dtCheckDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dtCheckDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dtCheckDate.DisplayFormat.EmptyAsNull = true;
            this.dtCheckDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dtCheckDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dtCheckDate.EditFormat.EmptyAsNull = true;
            this.dtCheckDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dtCheckDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dtCheckDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dtCheckDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dtCheckDate.Location = new System.Drawing.Point(233, 101);
            this.dtCheckDate.Name = "dtCheckDate";
            this.dtCheckDate.Size = new System.Drawing.Size(102, 20);
            this.dtCheckDate.TabIndex = 181;
            this.dtCheckDate.Tag = null;
            this.dtCheckDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dtCheckDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dtCheckDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dtCheckDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dtCheckDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dtCheckDate_KeyPress);
            this.dtCheckDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblCheckDate
            // 
            this.lblCheckDate.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckDate.ForeColor = System.Drawing.Color.Black;
            this.lblCheckDate.Location = new System.Drawing.Point(71, 101);
            this.lblCheckDate.Name = "lblCheckDate";
            this.lblCheckDate.Size = new System.Drawing.Size(125, 20);
            this.lblCheckDate.TabIndex = 180;
            this.lblCheckDate.Tag = null;
            this.lblCheckDate.Text = "Check Date:";
            this.lblCheckDate.TextDetached = true;
            this.lblCheckDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtCheckNumber
            // 
            this.txtCheckNumber.AutoSize = false;
            this.txtCheckNumber.BackColor = System.Drawing.Color.White;
            this.txtCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckNumber.Location = new System.Drawing.Point(233, 131);
            this.txtCheckNumber.Name = "txtCheckNumber";
            this.txtCheckNumber.Size = new System.Drawing.Size(102, 20);
            this.txtCheckNumber.TabIndex = 182;
            this.txtCheckNumber.Tag = null;
            this.txtCheckNumber.TextDetached = true;
            this.txtCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCheckNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCheckNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCheckNumber_KeyPress);
            this.txtCheckNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblCheckNumber
            // 
            this.lblCheckNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckNumber.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckNumber.ForeColor = System.Drawing.Color.Black;
            this.lblCheckNumber.Location = new System.Drawing.Point(71, 131);
            this.lblCheckNumber.Name = "lblCheckNumber";
            this.lblCheckNumber.Size = new System.Drawing.Size(140, 20);
            this.lblCheckNumber.TabIndex = 183;
            this.lblCheckNumber.Tag = null;
            this.lblCheckNumber.Text = "Check Number:";
            this.lblCheckNumber.TextDetached = true;
            this.lblCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtNumberOfChecksToPrint
            // 
            this.txtNumberOfChecksToPrint.AutoSize = false;
            this.txtNumberOfChecksToPrint.BackColor = System.Drawing.Color.White;
            this.txtNumberOfChecksToPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtNumberOfChecksToPrint.Location = new System.Drawing.Point(233, 161);
            this.txtNumberOfChecksToPrint.Name = "txtNumberOfChecksToPrint";
            this.txtNumberOfChecksToPrint.Size = new System.Drawing.Size(102, 20);
            this.txtNumberOfChecksToPrint.TabIndex = 185;
            this.txtNumberOfChecksToPrint.Tag = null;
            this.txtNumberOfChecksToPrint.TextDetached = true;
            this.txtNumberOfChecksToPrint.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtNumberOfChecksToPrint.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtNumberOfChecksToPrint.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtNumberOfChecksToPrint_KeyPress);
            this.txtNumberOfChecksToPrint.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblInvoiceNumber
            // 
            this.lblInvoiceNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblInvoiceNumber.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceNumber.ForeColor = System.Drawing.Color.Black;
            this.lblInvoiceNumber.Location = new System.Drawing.Point(71, 161);
            this.lblInvoiceNumber.Name = "lblInvoiceNumber";
            this.lblInvoiceNumber.Size = new System.Drawing.Size(162, 20);
            this.lblInvoiceNumber.TabIndex = 184;
            this.lblInvoiceNumber.Tag = null;
            this.lblInvoiceNumber.Text = "Number of Checks to Print:";
            this.lblInvoiceNumber.TextDetached = true;
            this.lblInvoiceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // btnCheckPreview
            // 
            this.btnCheckPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCheckPreview.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCheckPreview.Location = new System.Drawing.Point(71, 222);
            this.btnCheckPreview.Name = "btnCheckPreview";
            this.btnCheckPreview.Size = new System.Drawing.Size(110, 35);
            this.btnCheckPreview.TabIndex = 186;
            this.btnCheckPreview.Text = "Check Preview";
            this.btnCheckPreview.UseVisualStyleBackColor = true;
            this.btnCheckPreview.Click += new System.EventHandler(this.btnCheckPreview_Click);
            // 
            // frmGLPrintBlankCheckOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(574, 274);
            this.Controls.Add(this.btnCheckPreview);
            this.Controls.Add(this.txtNumberOfChecksToPrint);
            this.Controls.Add(this.lblInvoiceNumber);
            this.Controls.Add(this.txtCheckNumber);
            this.Controls.Add(this.lblCheckNumber);
            this.Controls.Add(this.dtCheckDate);
            this.Controls.Add(this.lblCheckDate);
            this.Controls.Add(this.cmbCheckingAccount);
            this.Controls.Add(this.lblCheckingAccount);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLPrintBlankCheckOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Print Blank Checks";
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtCheckDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNumberOfChecksToPrint)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceNumber)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
