/*
 * Event handlers for the check-entry form route input on the vendor and journal combos and the
 * debit grid's buttons to the form's helper methods. The vendor and journal combos are reloaded on
 * mouse-down, and the journal combo is also reloaded on Enter, before the user picks from them.
 * When the journal combo gets Enter, one of three things happens: if there are no journals, focus
 * skips to the invoice number; if the combo is empty, its list opens; otherwise the journal
 * handler runs.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using System.Data.Linq ;
using WindowsApplication_GL.Presentation_Layer;

using System.Data.SqlServerCe;
using System.Runtime.CompilerServices;
using WindowsApplication_GL.Business_Layer;
namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmAddNewGLCheck : C1RibbonForm
    {
        private void cmbVendorName_MouseDown(object sender, MouseEventArgs e)
		{
			initCmbVendorName();
		}
		private void cmbJournal_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				// Reload the journals before checking the count, so an empty list moves focus on
				// instead of opening an empty dropdown.
				initCmbJournal();
				if (this.journals.Count != 0)
				{
					if (this.cmbJournal.Text == "")
						this.cmbJournal.OpenCombo();
					else
						this.cmbJournalHandlerKeyPress();
				}
				else
					this.txtInvoiceNumber.Focus();
				// Marks Enter as handled so the combo does not process the keystroke again.
				e.Handled = true;
			}
		}

		private void cmbJournal_MouseDown(object sender, MouseEventArgs e)
		{
			initCmbJournal();
		}

		private void cmbJournal_SelectionChangeCommitted(object sender, EventArgs e)
		{
			if (this.cmbJournal.Text != "")
			{
            cmbJournalHandler();
            }
            else
			{
            // With no journal chosen, a Tab keystroke moves focus to the next control in tab
            // order.
            SendKeys.Send("{TAB}");
			}
		}
		private void cmbVendorName_Leave(object sender, EventArgs e)
		{
			// The handler is detached while it runs and re-attached at the end, so the focus
			// change below cannot re-enter it.
			this.cmbVendorName.Leave -= new EventHandler (this.cmbVendorName_Leave);
                        cmbVendorNameHandler();
            this.cmbJournal.Focus();
            // Resets the background to white for any of these three input control types that
            // raised the event.
            if (sender is C1DateEdit)
            {
                (((C1DateEdit)sender)).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
			this.cmbVendorName.Leave += new EventHandler (this.cmbVendorName_Leave);
        }
        private void btnDebitAddRow_Click(object sender, EventArgs e)
        {
            addRows(this.grdDebit, 1);
        }

        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGrid(this.grdDebit);
        }
        
		
		private void btnDebitDelete_MouseHover(object sender, EventArgs e)
        {
            this.ToolTip1.Show("Delete Row", this.btnDebitDelete);
        }
        
		private void btnDebitAddRow_MouseHover(object sender, EventArgs e)
        {
            this.ToolTip2.Show("Add Row", this.btnDebitAddRow);
        }
        
		/// <summary>
		/// Releases the component container only when disposing explicitly, then lets the base form
		/// release its own resources.
		/// </summary>
		protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
                this.components.Dispose();
            base.Dispose(disposing);
        }

    }

}
