/*
 * Handles this form's keyboard, close, print, update, quick-debit and grid-sort events. Closing
 * it, whether through the close button or any other close path, runs one cleanup routine that also
 * closes an open options form. Grid sorting keeps the last sorted column and direction in form
 * fields.
 */
using System;
using System.Data.SqlClient;
using System.Windows;
using System.Windows.Forms;
using WindowsApplication_GL;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLEntries : C1RibbonForm
    {
        private void c1TextBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            // To go to the next control when the user press the enter key
            if (e.KeyChar == '\r')
            {
                goToNextControl();
                e.Handled = true;    // To avoid the warning sound (ding, ding)
            }
        }

        private void formClosed()
        {
            retainDiplayedTimePeriodDefault();
            // Looking up OpenForms by name gives null when no open form has that name, so the
            // Close call is skipped.
            Form openForm = Application.OpenForms["frmOptions"];
            if (openForm != null) openForm.Close();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            // Close raises FormClosing, so the cleanup in formClosed runs here too.
            Close();
        }

        private void frmGLEntries_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }

        private void btnClosePrint_Click(object sender, EventArgs e)
        {
            btnPrint.Visible = true;
            hideControls();
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }

        private void btnQuickDebit_Click(object sender, EventArgs e)
        {
            // A non-null result is taken as an instance already open, and a second one is refused.
            if (winformOpen("frmGlDebitQuickEntry") != null)
            {
                MessageBox.Show("The form is already open." + "\r\n\r\n" + "Please close it before proceeding to open a new instance of the form.",
                                "Warning",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);
            }
            else
            {
                frmGlDebitQuickEntry _frmGlDebitQuickEntry = new frmGlDebitQuickEntry();
                // Gives the new form the application's shared visual style.
                _frmGlDebitQuickEntry.VisualStyle = VeltaTec.visualStyle;
                _frmGlDebitQuickEntry.Show();
            }
        }

        private void grdGLEntries_AfterSort(object sender, SortColEventArgs e)
        {
            grdGLEntriesColSorted = e.Col;
            // Ascending is stored as 0 and Descending as 1. Any other sort flag leaves the
            // previous order value unchanged, while the column is still updated.
            if (e.Order == SortFlags.Ascending)
            {
                grdGLEntriesSortedOrder = 0;
            }
            else if (e.Order == SortFlags.Descending)
            {
                grdGLEntriesSortedOrder = 1;
            }
        }
    }
}
