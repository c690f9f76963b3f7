using System;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1List;
using System.Drawing;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void formClosed()
        {
            cmbAccountCurrentPosition = 0;
            if (Application.OpenForms["frmGLEntries"] != null && (Application.OpenForms["frmGLEntries"] as
                frmGLEntries).searchWindow())
            {
                (Application.OpenForms["frmGLEntries"] as
                    frmGLEntries).reloadFilterGrid();
            }
            else
            {
                if (Application.OpenForms["frmGLEntries"] != null)
                    (Application.OpenForms["frmGLEntries"] as frmGLEntries).selectedDatesforGrdGLEntries();
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnClose_Click(System.Object sender,
            System.EventArgs e)
        {
            cmbAccountCurrentPosition = 0;

            this.Close();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void frmAddNewGLEntries_FormClosing(object sender,
            FormClosingEventArgs e)
        {
            formClosed();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void cmbVendorName_Leave(object sender, System.EventArgs e)
        {
            cmbVendorName.Leave -= new System.EventHandler(cmbVendorName_Leave);
            cmbVendorNameHandler();
            cmbJournal.Focus();
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                (sender as C1.Win.C1Input.C1DateEdit).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                (sender as C1.Win.C1Input.C1TextBox).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                (sender as C1.Win.C1List.C1Combo).EditorBackColor = Color.White;
            }
            cmbVendorName.Leave += new System.EventHandler(cmbVendorName_Leave);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnDebitDelete_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip1.Show("Delete Row", btnDebitDelete);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnCreditDelete_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip1.Show("Delete Row", btnCreditDelete);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnDebitAddRow_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip2.Show("Add Row", btnDebitAddRow);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnCreditAddRow_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip2.Show("Add Row", btnCreditAddRow);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnDebitAddRow_Click(object sender, System.EventArgs e)
        {
            addRows(grdDebit, 1);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void btnCreditAddRow_Click(object sender, System.EventArgs e)
        {
            addRows(grdCredit, 1);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void cmbDept_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            _eventCounter = 0;
        }


        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void cmbAccounts_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Down)
            {
                if (cmbAccountCurrentPosition > cmbAccounts.ListCount - 1)
                    return;
                if(cmbAccountCurrentPosition <= cmbAccounts.ListCount - 1)
                    cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
            }
            else if (e.KeyCode == Keys.Up)
            {
                if(cmbAccountCurrentPosition >= 0)
                    cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
            }
        }


        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void grdDebit_Leave(object sender, System.EventArgs e)
        {
            cmbAccountCurrentPosition = 0;
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)] private void cmbAccounts_TextChanged(object sender, System.EventArgs e)
        {
            String accountNumStr = cmbAccounts.Text;
            if(accountNumStr != String.Empty)
                cmbAccountCurrentPosition = coas.FindIndex(c => c.accountNumber == Convert.ToInt32(accountNumStr));
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
    }
}
