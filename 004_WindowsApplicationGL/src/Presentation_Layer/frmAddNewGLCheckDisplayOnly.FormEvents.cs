/*
 * Wires form events to shared helpers. Closing hands off to formClose. The debit delete button and
 * the matching context-menu command both route to deleteOneRowFromGrid on grdDebit, and a
 * right-click on that grid opens the menu.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_GL;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using C1.C1Pdf;
using ErikEJ.SqlCe;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheckDisplayOnly : C1RibbonForm
    {
        private void frmAddNewGLCheck_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClose();
        }

        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGrid(grdDebit);
        }

        private void c1CommandHolder1_CommandClick(object sender, CommandClickEventArgs e)
        {
            // Any other command in the holder falls through with no action. Only
            // deleteRowFromDebit triggers deletion.
            if (e.Command.Equals(deleteRowFromDebit)) deleteOneRowFromGrid(grdDebit);
        }

        private void grdDebit_MouseClick(object sender, MouseEventArgs e)
        {
            // e.Location is relative to grdDebit, so the menu opens at the click point.
            if (e.Button == MouseButtons.Right) c1ContextMenu1.ShowContextMenu(grdDebit,e.Location);
        }

        private void cmbVendorName_MouseDown(object sender, MouseEventArgs e)
        {
            // Re-runs vendor initialisation on every mouse press.
            initCmbVendorName();
        }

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
