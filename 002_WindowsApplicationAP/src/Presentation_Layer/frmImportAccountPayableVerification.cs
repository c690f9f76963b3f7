/*
 * Shows a dialog that confirms or asks for the payables account used during an import, and returns
 * the chosen account's id. The constructor hides either the found or the not-found message, loads
 * the chart of accounts filtered to group 4, and binds a name-sorted copy to the name combo and
 * the load-order list to the number combo. It then preselects the account whose id was passed in.
 * Committing a choice in either combo writes the matching value into the other. OK looks the
 * account up by number, stores its id in idAccountsPayable and closes with DialogResult.OK; Close
 * returns Cancel.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using WindowsApplication_AP.Business_Layer;
using System.Resources;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmImportAccountPayableVerification : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Global variables

        /// <summary>
        /// Read by the caller after OK. It holds the id of the account whose number is in
        /// cmbAcctNum, and stays 0 when no loaded account matches that number.
        /// </summary>
        public long idAccountsPayable = 0;
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Accounts loaded by InitCoas, kept only where idGroup is 4; every lookup in the event
        /// handlers searches this list.
        /// </summary>
        private List<ChartOfAccounts> coas = null;
        /// <summary>
        /// The same accounts ordered by accountName and bound to the name combo, so its drop-down
        /// is alphabetical while the number combo keeps load order.
        /// </summary>
        private List<ChartOfAccounts> sortedAcctNames = null;
        APController apc = new APController();
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label lblAPAcctFound;
        private C1.Win.C1List.C1Combo cmbAcctNum;
        private C1.Win.C1List.C1Combo cmbAcctName;
        private System.Windows.Forms.Label lblAPAcctFoundVerification;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lblAPAcctNotFound;
        #endregion

        #region Constructors and privates

        public frmImportAccountPayableVerification()
        {
            // This call is required by the designer.
            InitializeComponent();
        }

        /// <summary>
        /// apAccountPayableFound picks which message labels stay visible. idCoa is the account to
        /// preselect; an id missing from the group-4 list leaves both combos blank.
        /// </summary>
        public frmImportAccountPayableVerification(bool apAccountPayableFound, long idCoa)
        {
            // This call is required by the designer.
            InitializeComponent();
            // The order matters here. coas must be loaded before the combos bind to it, and the
            // name combo must be bound before the number combo's preselection writes into it.
            InitForm(apAccountPayableFound);
            InitCoas();
            InitCmbAcctName();
            InitCmbAcctNum(idCoa);
        }

        private void InitForm(bool apAccountPayableFound)
        {
            // When an account was found, only the not-found prompt is hidden; otherwise both found
            // labels are hidden, so exactly one message set shows.
            if (apAccountPayableFound)
            {
                lblAPAcctNotFound.Visible = false;
    }
            else
            {
                lblAPAcctFound.Visible = false;
                lblAPAcctFoundVerification.Visible = false;
            }
        }

        private void InitCoas()
        {
            coas = apc.populateChartOfAccounts();
            // FindAll builds a new list holding only group 4 accounts; an empty result leaves both
            // combos with no items.
            coas = coas.FindAll(i => i.idGroup == 4);
        }

        private void InitCmbAcctNum(long idCoa)
        {
            InitCoas();
            cmbAcctNum.DataSource = coas;
            cmbAcctNum.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbAcctNum.ValueMember = "accountNumber";
            cmbAcctNum.DisplayMember = "accountNumber";
            cmbAcctNum.ColumnHeaders = false;
            cmbAcctNum.ExtendRightColumn = true;
            // Widths are measured from the bound rows, so this must run after DataSource is set;
            // the drop-down is as wide as both columns together.
            int acctNumWidth = GetDropDownWidthCol1(cmbAcctNum, "accountNumber");
            int acctNameWidth = GetDropDownWidthCol2(cmbAcctNum, "accountName");
            cmbAcctNum.Splits[0].DisplayColumns["accountNumber"].Width = acctNumWidth;
            cmbAcctNum.Splits[0].DisplayColumns["accountName"].Width = acctNameWidth;
            cmbAcctNum.DropDownWidth = acctNumWidth + acctNameWidth;
            // Preselection matches on id, not on number, and writes both combos; if the id is
            // absent from coas, both stay empty.
            ChartOfAccounts coa = coas.Find(i => i.id == idCoa);
            if (coa != null)
            {
                cmbAcctNum.Text = coa.accountNumber.ToString();
                cmbAcctName.Text = coa.accountName;
            }
        }

        private void InitCmbAcctName()
        {
            sortedAcctNames = new List<ChartOfAccounts>();
            sortedAcctNames = (from acctName in coas orderby acctName.accountName select acctName).ToList();

            cmbAcctName.DataSource = sortedAcctNames;
            cmbAcctName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["idGroup"].Visible = false;
// Only the name column remains shown, so the width below is measured from accountName alone.
cmbAcctName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbAcctName.ValueMember = "accountName";
            cmbAcctName.DisplayMember = "accountName";
            cmbAcctName.ColumnHeaders = false;
            cmbAcctName.ExtendRightColumn = true;
            int acctNameWidth = GetDropDownWidthCol2(cmbAcctName, "accountName");
            cmbAcctName.Splits[0].DisplayColumns["accountName"].Width = acctNameWidth;
            cmbAcctName.DropDownWidth = acctNameWidth;
        }

        /// <summary>
        /// Returns the widest rendered text of colName over all list rows, in pixels at the combo's
        /// font, with 20 as a floor; for example, rows measuring 35 and 60 give 60, and an empty
        /// list gives 20.
        /// </summary>
        public int GetDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValue = string.Empty;
            int maxValueSize = 20;
            int colSize = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                colValue = cmb.GetItemText(i, colName);
                colSize = TextRenderer.MeasureText(colValue, cmb.Font).Width;
                if (colSize > maxValueSize)
                    maxValueSize = colSize;
            }
            return maxValueSize;
        }

        /// <summary>
        /// Same measurement as GetDropDownWidthCol1, plus the system vertical scroll bar width for
        /// the last column; rows measuring 35 and 60 with a 17-pixel scroll bar give 77.
        /// </summary>
        public int GetDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValue = string.Empty;
            int maxValueSize = 20;
            int colSize = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                colValue = cmb.GetItemText(i, colName);
                colSize = TextRenderer.MeasureText(colValue, cmb.Font).Width;
                if (colSize > maxValueSize)
                    maxValueSize = colSize;
            }
            return maxValueSize + SystemInformation.VerticalScrollBarWidth;
        }
        #endregion

        #region Event_Handlers

        private void cmbAcctNum_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The combo text is parsed to float and compared with accountNumber. With no match the
            // number is cleared and the name is left as it was.
            ChartOfAccounts coa = coas.Find(i => i.accountNumber == Single.Parse(cmbAcctNum.Text));
            if (coa != null)
                cmbAcctName.Text = coa.accountName;
            else
                cmbAcctNum.Text = string.Empty;
            btnOk.Focus();
        }

        private void cmbAcctName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Find returns the first account with that exact name, so duplicate names resolve to
            // the earliest in load order; no match leaves the number unchanged.
            ChartOfAccounts coa = coas.Find(i => i.accountName == cmbAcctName.Text);
            if (coa != null)
                cmbAcctNum.Text = coa.accountNumber.ToString();
            btnOk.Focus();
        }
        
        private void btnOk_Click(object sender, EventArgs e)
        {
            ChartOfAccounts coa = null;
            float acctNum;
            // TryParse keeps an empty or non-numeric number box from throwing. The dialog still
            // closes with OK, and the caller then sees idAccountsPayable unchanged.
            if (Single.TryParse(cmbAcctNum.Text, out acctNum))
                coa = coas.Find(i => i.accountNumber == acctNum);
            if (coa != null)
            {
                idAccountsPayable = coa.id;
            }
            DialogResult = DialogResult.OK;
            Close();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            // Cancel leaves idAccountsPayable untouched; only the DialogResult tells the caller
            // that no account was confirmed.
            DialogResult = DialogResult.Cancel;
            Close();
        }
        #endregion

        #region Dispose
        /// <summary>
        /// Disposes the designer component container when releasing managed resources, then lets
        /// the base form dispose its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code

                        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmImportAccountPayableVerification));
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblAPAcctFound = new System.Windows.Forms.Label();
            this.cmbAcctNum = new C1.Win.C1List.C1Combo();
            this.cmbAcctName = new C1.Win.C1List.C1Combo();
            this.lblAPAcctFoundVerification = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.label2 = new System.Windows.Forms.Label();
            this.lblAPAcctNotFound = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctName)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new Font("Microsoft Sans Serif", 9F);
            this.c1InputPanel3.Location = new Point(23, 20);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new Size(562, 195);
            this.c1InputPanel3.TabIndex = 125;
            // 
            // lblAPAcctFound
            // 
            this.lblAPAcctFound.BackColor = Color.Transparent;
            this.lblAPAcctFound.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctFound.Location = new Point(43, 46);
            this.lblAPAcctFound.Name = "lblAPAcctFound";
            this.lblAPAcctFound.Size = new Size(282, 27);
            this.lblAPAcctFound.TabIndex = 129;
            this.lblAPAcctFound.Text = "Cuenta Contable de Cuentas por Pagar encontrada:";
            this.lblAPAcctFound.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // cmbAcctNum
            // 
            this.cmbAcctNum.AddItemSeparator = ';';
            this.cmbAcctNum.AutoCompletion = true;
            this.cmbAcctNum.AutoSize = false;
            this.cmbAcctNum.BorderStyle = BorderStyle.FixedSingle;
            this.cmbAcctNum.Caption = "";
            this.cmbAcctNum.CharacterCasing = CharacterCasing.Normal;
            this.cmbAcctNum.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbAcctNum.ContentHeight = 16;
            this.cmbAcctNum.DeadAreaBackColor = Color.Empty;
            this.cmbAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftRight;
            this.cmbAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbAcctNum.EditorBackColor = Color.White;
            this.cmbAcctNum.EditorFont = new Font("Microsoft Sans Serif", 8f, FontStyle.Regular, GraphicsUnit.Point, (byte)0);
            this.cmbAcctNum.EditorForeColor = SystemColors.WindowText;
            this.cmbAcctNum.Images.Add((Image)resources.GetObject("resource"));
            this.cmbAcctNum.Location = new Point(68, 113);
            this.cmbAcctNum.MatchEntryTimeout = (long)2000;
            this.cmbAcctNum.MaxDropDownItems = (short)10;
            this.cmbAcctNum.MaxLength = 32767;
            this.cmbAcctNum.MouseCursor = Cursors.Default;
            this.cmbAcctNum.Name = "C1ComboBox";
            this.cmbAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAcctNum.RowSubDividerColor = Color.DarkGray;
            this.cmbAcctNum.Size = new Size(102, 20);
            this.cmbAcctNum.TabIndex = 126;
            this.cmbAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAcctNum.SelectionChangeCommitted += new EventHandler(this.cmbAcctNum_SelectionChangeCommitted);
            this.cmbAcctNum.PropBag = resources.GetString("cmbAcctNum.PropBag");
            // 
            // cmbAcctName
            // 
            this.cmbAcctName.AddItemSeparator = ';';
            this.cmbAcctName.AutoCompletion = true;
            this.cmbAcctName.AutoSize = false;
            this.cmbAcctName.BorderStyle = BorderStyle.FixedSingle;
            this.cmbAcctName.Caption = "";
            this.cmbAcctName.CharacterCasing = CharacterCasing.Normal;
            this.cmbAcctName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbAcctName.ContentHeight = 16;
            this.cmbAcctName.DeadAreaBackColor = Color.Empty;
            this.cmbAcctName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftRight;
            this.cmbAcctName.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbAcctName.EditorBackColor = Color.White;
            this.cmbAcctName.EditorFont = new Font("Microsoft Sans Serif", 8f, FontStyle.Regular, GraphicsUnit.Point, (byte)0);
            this.cmbAcctName.EditorForeColor = SystemColors.WindowText;
            this.cmbAcctName.Images.Add((Image)resources.GetObject("resource1"));
            this.cmbAcctName.Location = new Point(176, 113);
            this.cmbAcctName.MatchEntryTimeout = (long)2000;
            this.cmbAcctName.MaxDropDownItems = (short)10;
            this.cmbAcctName.MaxLength = 32767;
            this.cmbAcctName.MouseCursor = Cursors.Default;
            this.cmbAcctName.Name = "C1ComboBox";
            this.cmbAcctName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAcctName.RowSubDividerColor = Color.DarkGray;
            this.cmbAcctName.Size = new Size(362, 20);
            this.cmbAcctName.TabIndex = 127;
            this.cmbAcctName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAcctName.SelectionChangeCommitted += new EventHandler(this.cmbAcctName_SelectionChangeCommitted);
            this.cmbAcctName.PropBag = resources.GetString("cmbAcctName.PropBag");
            // 
            // lblAPAcctFoundVerification
            // 
            this.lblAPAcctFoundVerification.BackColor = Color.Transparent;
            this.lblAPAcctFoundVerification.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctFoundVerification.Location = new Point(67, 152);
            this.lblAPAcctFoundVerification.Name = "lblAPAcctFoundVerification";
            this.lblAPAcctFoundVerification.Size = new Size(451, 39);
            this.lblAPAcctFoundVerification.TabIndex = 128;
            this.lblAPAcctFoundVerification.Text = "La asignación de Cuentas por Pagar aquí mostrada será usada, y las distribuciones" +
    " de esta factura serán contabilizadas en esta cuenta.";
            this.lblAPAcctFoundVerification.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new Font("Arial Narrow", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new Point(475, 225);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(110, 35);
            this.btnClose.TabIndex = 132;
            this.btnClose.Text = "Cerrar";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new Font("Arial Narrow", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new Point(351, 225);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(110, 35);
            this.btnOk.TabIndex = 131;
            this.btnOk.Text = "Ok";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            // 
            // label2
            // 
            this.label2.BackColor = Color.Transparent;
            this.label2.Font = new Font("Arial Narrow", 8F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new Point(65, 88);
            this.label2.Name = "label2";
            this.label2.Size = new Size(189, 21);
            this.label2.TabIndex = 133;
            this.label2.Text = "Número y Nombre:";
            this.label2.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblAPAcctNotFound
            // 
            this.lblAPAcctNotFound.BackColor = Color.Transparent;
            this.lblAPAcctNotFound.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctNotFound.Location = new Point(71, 44);
            this.lblAPAcctNotFound.Name = "lblAPAcctNotFound";
            this.lblAPAcctNotFound.Size = new Size(451, 39);
            this.lblAPAcctNotFound.TabIndex = 134;
            this.lblAPAcctNotFound.Text = "Cuenta Contable de Cuentas por Pagar no encontrada. Por favor, seleccione una cu" +
    "enta de la lista que se presenta a continuación:";
            this.lblAPAcctNotFound.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // frmImportAccountPayableVerification
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(612, 276);
            this.Controls.Add(this.lblAPAcctNotFound);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblAPAcctFound);
            this.Controls.Add(this.cmbAcctNum);
            this.Controls.Add(this.cmbAcctName);
            this.Controls.Add(this.lblAPAcctFoundVerification);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmImportAccountPayableVerification";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Importar Información - Verificación de Cuentas por Pagar";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctName)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
