using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The layout of the GL entry screen: date, check number, journal, vendor and description on
    /// top, the debit grid and the credit grid below with their totals and row buttons, and the
    /// account, description and department combos the grids use as cell editors; the grids' columns
    /// come from the form's resources.
    /// </summary>
    public partial class frmAddNewGLEntries
    {
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddNewGLEntries));
            this.lblCredit = new Label();
            this.lblDebit = new Label();
            this.lblCreditTotalAmount = new Label();
            this.lblDebitTotalAmount = new Label();
            this.lblLastCheck = new Label();
            this.lblEntryDescription = new Label();
            this.lblCheckNumber = new Label();
            this.lblJournalNumber = new Label();
            this.lblVendorCodeAndDesc = new Label();
            this.lblDate = new Label();
            this.lblShiftF9 = new Label();
            this.lblF9 = new Label();
            this.lblF8 = new Label();
            this.lblChangeVendorInformation = new Label();
            this.label1 = new Label();
            this.label3 = new Label();
            this.txtLastCheck = new C1TextBox();
            this.txtCreditTotalAmount = new C1TextBox();
            this.txtDebitTotalAmount = new C1TextBox();
            this.txtCheckNumber = new C1TextBox();
            this.txtEntryDescription = new C1TextBox();
            this.chkBoxRetainDebit = new CheckBox();
            this.chkBoxRetainCredit = new CheckBox();
            this.chkBoxClearedBank = new C1CheckBox();
            this.grdDebit = new C1FlexGrid();
            this.grdCredit = new C1FlexGrid();
            this.cmbJournal = new C1Combo();
            this.cmbVendorCode = new C1Combo();
            this.cmbVendorName = new C1Combo();
            this.cmbDept = new C1Combo();
            this.cmbDescription = new C1Combo();
            this.cmbAccounts = new C1Combo();
            this.btnClose = new C1Button();
            this.btnOk = new C1Button();
            this.btnCreditDelete = new C1Button();
            this.btnCreditAddRow = new C1Button();
            this.btnDebitDelete = new C1Button();
            this.btnDebitAddRow = new C1Button();
            this.dateEditDate = new C1DateEdit();
            this.c1CommandHolder1 = new C1CommandHolder();
            this.c1ContextMenu1 = new C1ContextMenu();
            this.c1ContextMenu2 = new C1ContextMenu();
            this.c1CommandLink1 = new C1CommandLink();
            this.c1CommandLink2 = new C1CommandLink();
            this.c1CommandLink3 = new C1CommandLink();
            this.c1CommandLink4 = new C1CommandLink();
            this.deleteRowFromDebit = new C1Command();
            this.deleteRowFromCredit = new C1Command();
            this.addRowInDebit = new C1Command();
            this.addRowInCredit = new C1Command();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCreditTotalAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEntryDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCredit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            this.SuspendLayout();
            // context menus of the grids: delete or add a row
            this.deleteRowFromDebit.Name = "deleteRowFromDebit";
            this.deleteRowFromDebit.Text = "Delete Row";
            this.addRowInDebit.Name = "addRowInDebit";
            this.addRowInDebit.Text = "Add Row";
            this.deleteRowFromCredit.Name = "deleteRowFromCredit";
            this.deleteRowFromCredit.Text = "Delete Row";
            this.addRowInCredit.Name = "addRowInCredit";
            this.addRowInCredit.Text = "Add Row";
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromDebit);
            this.c1CommandHolder1.Commands.Add(this.addRowInDebit);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromCredit);
            this.c1CommandHolder1.Commands.Add(this.addRowInCredit);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu1);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu2);
            this.c1CommandHolder1.Owner = this;
            this.c1CommandHolder1.CommandClick += new C1.Win.C1Command.CommandClickEventHandler(this.c1CommandHolder1_CommandClick);
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            this.c1CommandLink3.Command = this.addRowInDebit;
            this.c1ContextMenu1.CommandLinks.AddRange(new C1CommandLink[] { this.c1CommandLink1, this.c1CommandLink3 });
            this.c1ContextMenu1.Name = "c1ContextMenu1";
            this.c1CommandLink2.Command = this.deleteRowFromCredit;
            this.c1CommandLink4.Command = this.addRowInCredit;
            this.c1ContextMenu2.CommandLinks.AddRange(new C1CommandLink[] { this.c1CommandLink2, this.c1CommandLink4 });
            this.c1ContextMenu2.Name = "c1ContextMenu2";
            // frmAddNewGLEntries
            this.ClientSize = new System.Drawing.Size(892, 636);
            this.Controls.Add(this.lblCredit);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.lblCreditTotalAmount);
            this.Controls.Add(this.lblDebitTotalAmount);
            this.Controls.Add(this.lblLastCheck);
            this.Controls.Add(this.lblEntryDescription);
            this.Controls.Add(this.lblCheckNumber);
            this.Controls.Add(this.lblJournalNumber);
            this.Controls.Add(this.lblVendorCodeAndDesc);
            this.Controls.Add(this.lblDate);
            this.Controls.Add(this.lblShiftF9);
            this.Controls.Add(this.lblF9);
            this.Controls.Add(this.lblF8);
            this.Controls.Add(this.lblChangeVendorInformation);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.txtLastCheck);
            this.Controls.Add(this.txtCreditTotalAmount);
            this.Controls.Add(this.txtDebitTotalAmount);
            this.Controls.Add(this.txtCheckNumber);
            this.Controls.Add(this.txtEntryDescription);
            this.Controls.Add(this.chkBoxRetainDebit);
            this.Controls.Add(this.chkBoxRetainCredit);
            this.Controls.Add(this.chkBoxClearedBank);
            this.Controls.Add(this.grdDebit);
            this.Controls.Add(this.grdCredit);
            this.Controls.Add(this.cmbJournal);
            this.Controls.Add(this.cmbVendorCode);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCreditDelete);
            this.Controls.Add(this.btnCreditAddRow);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.btnDebitAddRow);
            this.Controls.Add(this.dateEditDate);
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.Name = "frmAddNewGLEntries";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "General Ledger Entry";
            this.KeyDown += new KeyEventHandler(this.frmAddNewGLEntries_KeyDown);
            this.FormClosing += new FormClosingEventHandler(this.frmAddNewGLEntries_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCreditTotalAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEntryDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCredit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
