using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlDebitQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region key press event handle
        /// <summary>
        /// Enter key is pressed , move on inside the grid
        /// </summary>
        /// <param name="sender">the debit's grid</param>
        /// <param name="e">the key event</param>
        private void grdDebit_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid cgrid = (C1.Win.C1FlexGrid.C1FlexGrid)sender;
            if (e.KeyChar == '\r')
            {
                // Description is checked first because its value comes from the vendor description
                // drop-down. Only the caret needs to move, so the grid's default jump to the next
                // row's first column is replaced.
                if(cgrid.Cols[cgrid.Col].Name == "Description")
                {
                    //since the description and name is handled by drop down list
                    //No need to handle again
                    //Move into the next column
                     cgrid.Select(cgrid.Row, cgrid.Cols["DateOfTran"].Index);
                    //The default Enter press action is next line first colummn
                    //Handled the soft Enter Action
                     e.Handled = true;
                }
                else
                {
                    //the date of tran column is handled by another event
                    //since the enter is pass twice to the other column event
                    if (cgrid.Cols[cgrid.Col].Name != "DateOfTran" && cgrid.Cols[cgrid.Col].Name != "Description")
                    {
                        // Any other column re-sends Enter as a keystroke so the grid runs its own
                        // default Enter move. The original press is then marked handled so it does
                        // not count twice. DateOfTran is left out because another event already
                        // moves on from it, and letting it through here would pass the Enter on
                        // twice.
                        SendKeys.Send("{enter}");
                        e.Handled = true;
                    }
                }
            }
        }
        /// <summary>
        /// Enter key is pressed , swallow it
        /// </summary>
        /// <param name="sender">the account name combobox</param>
        /// <param name="e">the enter key</param>
        private void cmbAccountName_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is swallowed so it does not reach the form or the grid and move the grid
            // selection. Picking an item is done through SelectionChangeCommitted instead.
            if (e.KeyChar == '\r')
                e.Handled = true;
        }
        /// <summary>
        /// Left click on the combobox , call a function to init it
        /// </summary>
        /// <param name="sender">account name combobox</param>
        /// <param name="e">events</param>
        private void cmbAccountName_MouseDown(object sender, MouseEventArgs e)
        {
            // The list is rebuilt on every mouse press, so it shows the current accounts when it
            // drops down.
            initCmbAccountName();
        }
        /// <summary>
        /// A item is slected , call the a the function to the grid
        /// </summary>
        /// <param name="sender">the account name combobox</param>
        /// <param name="e">the event</param>
        private void cmbAccountName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The handler is only called on a committed pick, not on typing, so the grid only gets
            // values taken from the list.
            accountNameColHandler(grdDebit, cmbAccountName.Text);
        }
        /// <summary>
        /// mouse click on the combobox , call the function to inti the combobox
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbVendorId_MouseDown(object sender, MouseEventArgs e)
        {
            // The list is rebuilt on every press, so vendors added during this session are
            // included.
            initCmbVendorId();
        }
        /// <summary>
        /// when enter key is pressed swallow it
        /// </summary>
        /// <param name="sender">the vendor id comboboc</param>
        /// <param name="e">event handler</param>
        private void cmbVendorId_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is swallowed here for the same reason as in the account name box.
            if (e.KeyChar == '\r')
                e.Handled = true;
        }
        private void CmbVendorIdHandlerKeyPress()
        {
            // An empty or unknown id falls through to the add-vendor prompt. If the user declines
            // or cancels, the id box is cleared so an unmatched id never stays in it.
            MainVendorTable foundVendor = null;
            //try to find the vendor base on the slected vendor id
            foundVendor = vendors.Find(v => v.vendorID == cmbVendorId.Text);
            //found the vendor  display the vendor description to the description textbox
            if (foundVendor != null)
            {
                cmbVendorDescription.Text = foundVendor.vendorName;
            }
            else
            {
                //the vendor is not found show a prompt to ask the user
                //if they want to add a new vendor
                DialogResult dialogResult = MessageBox.Show("Vendor Id is not found\nAdd a new vendor?", "Vendor not found", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                // Any answer other than Yes clears the id box, including closing the box.
                if (dialogResult == DialogResult.Yes)
                {
                    //if they want to add new vendor call the form
                    frmAddNewMainVendor addNewVendorForm = new frmAddNewMainVendor(cmbVendorId.Text);

                    //style the form based on the applicaction wide format
                    addNewVendorForm.VisualStyle = VeltaTec.visualStyle;
                    //call the form
                    DialogResult result = addNewVendorForm.ShowDialog();
                    //if the new vendor is successfully added
                    //show and display the new vendor
                    //in this case , we dont need to "SearchVendorCombo", since we need to display the description to the text box
                    if (result == DialogResult.OK)
                    {
                        // The vendor list is reloaded before the lookup, because the vendor added
                        // in the dialog is not yet in the list. Without it the search below would
                        // miss it.
                        initCmbVendorId();
                        // The lookup can still come back empty if the added vendor was saved under
                        // a different id. In that case the description text is left unchanged.
                        MainVendorTable NewVendor = vendors.Find(v => v.vendorID == cmbVendorId.Text);
                        if (NewVendor != null)
                        {
                            cmbVendorDescription.Text = NewVendor.vendorName;
                        }
                    }
                    else
                    {
                        //cancel is pressed clean textbox
                        cmbVendorId.Text = String.Empty;
                    }
                }
                else
                {
                    //if they dont want to add a new vendor clean the text box
                    cmbVendorId.Text = String.Empty;
                }

            }

        }
        /// <summary>
        /// if enter key is pressed , swallow it
        /// </summary>
        /// <param name="sender">vendor description comboboc</param>
        /// <param name="e">event handler</param>
        private void cmbVendorDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is swallowed here for the same reason as in the account name box.
            if (e.KeyChar == '\r')
                e.Handled = true;
        }
        /// <summary>
        /// left click on the combobox , call the function to init the combo box
        /// </summary>
        /// <param name="sender">vendor description comboboc</param>
        /// <param name="e">event handler</param>
        private void cmbVendorDescription_MouseDown(object sender, MouseEventArgs e)
        {
            // The list is rebuilt on every press, for the same reason as the vendor id list.
            initCmbVendorDescription();
        }
        /// <summary>
        /// item is selected , call the column handler to handle the behaviour of the grid
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbVendorDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The handler is only called on a committed pick, so the grid gets the vendor text
            // only after a choice is made.
            vendorDescriptionColHandler(grdDebit, cmbVendorDescription.Text);
        }
        /// <summary>
        /// function for handling the form closing event
        /// </summary>
        private void formClosed()
        {
            //the only way to refresh the gl entries is go through the processes
            //query the gl's based on the specfic dates then refreh the grid
            if (Application.OpenForms["frmGLEntries"] != null)
                (Application.OpenForms["frmGLEntries"] as frmGLEntries).selectedDatesforGrdGLEntries();
              

        }
        /// <summary>
        /// The refresh runs on FormClosing, so it happens before the form is disposed. A refresh
        /// that comes from a cancelled close still runs.
        /// </summary>
        private void frmGlDebitQuickEntry_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }
        /// <summary>
        /// button to remove the selected row , call the function to do so 
        /// </summary>
        /// <param name="sender">debit's grid</param>
        /// <param name="e">the event</param>
        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
            // The button and the context menu both go through the same delete routine.
            deleteOneRowFromGrid(grdDebit);
        }
        //right click shows the context menu
        private void grdDebit_MouseClick(object sender, MouseEventArgs e)
        {
            // Only the right button opens the menu, at the place that was clicked inside the grid.
            if (e.Button == MouseButtons.Right)
                c1ContextMenu1.ShowContextMenu(grdDebit, e.Location);
        }
        private void c1CommandHolder1_CommandClick(object sender, C1.Win.C1Command.CommandClickEventArgs e)
        {
            // This handler serves every command in the holder, so it checks which command fired
            // before deleting.
            if (e.Command.Equals(deleteRowFromDebit))
                deleteOneRowFromGrid(grdDebit);
        }
        #endregion

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // The designer-created components are only released when disposing is true, since a
            // finalizer call must not touch other managed objects.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
