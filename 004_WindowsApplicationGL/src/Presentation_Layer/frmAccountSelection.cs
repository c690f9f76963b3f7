/*
 * A WinForms dialog lets the user pick a cash account from the chart of accounts and saves that
 * choice to an XML settings file. The constructor builds the controls, then loads accounts from
 * GLController into a drop-down combo. It hides five of the account columns and sizes the number
 * and name columns from their widest measured text. OK looks up the selected id in the loaded list
 * and writes an AccountSetup list with zero or one entry to settings.xml under
 * VeltaTec.bankRecPath. OK then closes with DialogResult.OK, while Close returns Cancel.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    #region "Using"
    using System;
    using System.Data;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Windows.Forms;
    using System.ComponentModel;
    using System.IO;
    using System.Xml.Serialization;
    using C1.Win.C1Ribbon;
    using WindowsApplication_GL.Business_Layer;
    #endregion
    public class frmAccountSelection : C1RibbonForm
    {
        #region "Variables"
        private GLController glc = new GLController();
        /// <summary>
        /// Holds the accounts bound to the combo; btnOk_Click searches this same list by id, so it
        /// has to stay the combo's data source.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        private IContainer components = null;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private Label lblCashAccount;
        private Label lblPleaseSealectYourAccounts;
        private C1.Win.C1List.C1Combo cmbCashAccount;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        #endregion
        #region "Constructor"
        public frmAccountSelection()
        {
            
            InitializeComponent();            

            
            
            // Must run after InitializeComponent, because it configures cmbCashAccount, which is
            // created there.
            InitcmbCashAccount();
        }
        #endregion

        #region "Methods"
        //
        //This method Initiate and populate data into Cash ACcount combo box.
        //
        private void InitcmbCashAccount()
        {
            coas = glc.populateChartOfAccounts();

            // Binding comes first, since the steps below look up columns in Splits[0] by the names
            // of the account properties.
            cmbCashAccount.DataSource = coas;

            cmbCashAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccount.Splits[0].DisplayColumns["accountName"].AutoSize();
            cmbCashAccount.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            // With this setting SelectedValue yields the account id, which btnOk_Click converts to
            // long for its lookup, while the closed box shows the account number.
            cmbCashAccount.ValueMember = "id";
            cmbCashAccount.DisplayMember = "accountNumber";

            //The columns' headers should be invisible
            cmbCashAccount.ColumnHeaders = false;

            cmbCashAccount.ExtendRightColumn = true;
            //Resize the columns of the combobox
            int width1 = GetDropDownWidthCol1(cmbCashAccount, "accountNumber");

            // The name column gets the scrollbar allowance, so for example widths of 60 and 150
            // plus the scrollbar width make up the whole drop-down width.
            int width2 = GetDropDownWidthCol2(cmbCashAccount, "accountName");


            cmbCashAccount.Splits[0].DisplayColumns["accountNumber"].Width = width1;
            cmbCashAccount.Splits[0].DisplayColumns["accountName"].Width = width2;

            //adjust the DropDownControlWidth of the combobox
            cmbCashAccount.DropDownWidth = width1 + width2;
        }
        //
        //This method calculate the size of column 1 in the dropdown.
        //
        public int GetDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string v = string.Empty;
            // 20 pixels is the floor, so an empty list or only very short texts still gives a
            // width of 20.
            int max = 20;
            int width = 0;

            for (int i = 0; i < cmb.ListCount; i++) // ListcCount = no. of records in combobox list
            {
                v = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(v, cmb.Font).Width;
                if (width > max)
                {
                    max = width;// bigget length in pixcel only
                }
            }
            return max;
        }
        //
        //This method calculate the size of all other columns in the dropdown.
        //
        public int GetDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string v = string.Empty;
            int max = 20;
            int width = 0;

            for (int i = 0; i < cmb.ListCount; i++) // ListcCount = no. of records in combobox list
            {
                v = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(v, cmb.Font).Width;
                if (width > max)
                {
                    max = width;// bigget length in pixcel only
                }
            }
            // Adding the scrollbar width keeps the last column from being covered when the list
            // scrolls; an empty list returns 20 plus that width.
            return max + SystemInformation.VerticalScrollBarWidth;
        }
        #endregion

        #region "Events"
        //
        //This event listen Ok buutons and serialize select cash account into an xml.
        //
        private void btnOk_Click(object sender, System.EventArgs e)
        {
            string model = "settings.xml";
            // A null SelectedValue converts to 0; if no loaded account has the id, Find returns
            // null and an empty list is serialized.
            long idAccount = Convert.ToInt64(cmbCashAccount.SelectedValue);
            ChartOfAccountsTable coaT = coas.Find(i => i.id == idAccount);
            XmlSerializer serializer = new XmlSerializer(typeof(List<AccountSetup>));
            // The path is built by plain concatenation with no separator added, and the file is
            // created or overwritten before serialization starts.
            TextWriter writer = new StreamWriter(VeltaTec.bankRecPath + model);
            List<AccountSetup> list = new List<AccountSetup>();
            AccountSetup accs = null;

            if (coaT != null)
            {
                accs = new AccountSetup();
                accs.field1 = coaT.id;
                accs.field2 = coaT.accountName;
                accs.field3 = coaT.accountNumber;
                list.Add(accs);
            }

            try
            {
                // A serialization error is only shown in a message box; the writer is still
                // closed, and the success message and OK result follow regardless.
                serializer.Serialize(writer, list);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.ToString());
            }
            writer.Close();

            MessageBox.Show("Succeed!", "Account Selection", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

            // Setting DialogResult lets a caller using ShowDialog tell a saved selection from
            // Close.
            this.DialogResult = DialogResult.OK;
            Close();
        }
        //
        //This event listen close buutons and close dialog.
        //
        private void btnClose_Click(object sender, System.EventArgs e)
        {
            this.DialogResult = DialogResult.Cancel;
            Close();
        }
        #endregion

        #region "Designer"
        /// <summary>
        /// Releases designer-created components only when disposing is true, then lets the base
        /// form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmAccountSelection));
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblCashAccount = new Label();
            this.lblPleaseSealectYourAccounts = new Label();
            this.cmbCashAccount = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            ((ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((ISupportInitialize)(this.cmbCashAccount)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BorderColor = Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new Font("Segoe UI", 9F);
            this.c1InputPanel1.Location = new Point(32, 25);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new Size(450, 204);
            this.c1InputPanel1.TabIndex = 6;
            // 
            // lblCashAccount
            // 
            this.lblCashAccount.BackColor = Color.Transparent;
            this.lblCashAccount.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccount.Location = new Point(132, 94);
            this.lblCashAccount.Name = "lblCashAccount";
            this.lblCashAccount.Size = new Size(110, 20);
            this.lblCashAccount.TabIndex = 45;
            this.lblCashAccount.Text = "Cash Account";
            // 
            // lblPleaseSealectYourAccounts
            // 
            this.lblPleaseSealectYourAccounts.BackColor = Color.Transparent;
            this.lblPleaseSealectYourAccounts.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblPleaseSealectYourAccounts.Location = new Point(65, 50);
            this.lblPleaseSealectYourAccounts.Name = "lblPleaseSealectYourAccounts";
            this.lblPleaseSealectYourAccounts.Size = new Size(405, 20);
            this.lblPleaseSealectYourAccounts.TabIndex = 46;
            this.lblPleaseSealectYourAccounts.Text = "Please select your cash account for the bank reconciliation.";
            // 
            // cmbCashAccount
            // 
            this.cmbCashAccount.AddItemSeparator = ';';
            this.cmbCashAccount.AutoCompletion = true;
            this.cmbCashAccount.AutoSize = false;
            this.cmbCashAccount.BorderStyle = BorderStyle.FixedSingle;
            this.cmbCashAccount.Caption = "";
            this.cmbCashAccount.CharacterCasing = CharacterCasing.Normal;
            this.cmbCashAccount.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbCashAccount.ContentHeight = 16;
            this.cmbCashAccount.DeadAreaBackColor = Color.Empty;
            this.cmbCashAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCashAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCashAccount.EditorBackColor = Color.White;
            this.cmbCashAccount.EditorFont = new Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAccount.EditorForeColor = SystemColors.WindowText;
            this.cmbCashAccount.Images.Add(((Image)(resources.GetObject("cmbCashAccount.Images"))));
            this.cmbCashAccount.Location = new Point(248, 94);
            this.cmbCashAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAccount.MaxDropDownItems = ((short)(10));
            this.cmbCashAccount.MaxLength = 32767;
            this.cmbCashAccount.MouseCursor = Cursors.Default;
            this.cmbCashAccount.Name = "cmbCashAccount";
            this.cmbCashAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAccount.RowSubDividerColor = Color.DarkGray;
            this.cmbCashAccount.Size = new Size(102, 20);
            this.cmbCashAccount.TabIndex = 136;
            this.cmbCashAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAccount.PropBag = resources.GetString("cmbCashAccount.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new Point(372, 244);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(110, 35);
            this.btnClose.TabIndex = 138;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new Point(248, 244);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(110, 35);
            this.btnOk.TabIndex = 137;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            // 
            // frmAccountSelection
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(518, 298);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbCashAccount);
            this.Controls.Add(this.lblPleaseSealectYourAccounts);
            this.Controls.Add(this.lblCashAccount);
            this.Controls.Add(this.c1InputPanel1);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAccountSelection";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Account Selection";
            ((ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((ISupportInitialize)(this.cmbCashAccount)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion
    }
}
