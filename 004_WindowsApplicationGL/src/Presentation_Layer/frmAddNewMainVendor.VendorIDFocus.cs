/*
 * Colours the vendor ID box while it has focus. On leaving it, the box turns red when empty, or
 * when its text matches a vendor ID already in the form's vendors list; a duplicate is also
 * cleared and refocused.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Events

        private void txtVendorID_GotFocus(object sender, EventArgs e)
        {
            ((Control)sender).BackColor = SystemColors.Highlight;
            ((Control)sender).ForeColor = SystemColors.HighlightText;
        }

        private void txtVendorID_LostFocus(object sender, EventArgs e)
        {
            // Blank input is marked red but kept, with no message and no refocus.
            if (((Control)sender).Text == "")
            {
                ((Control)sender).BackColor = Color.Red;
                ((Control)sender).ForeColor = SystemColors.HighlightText;
                return;
            }
            // The match is exact, case-sensitive string equality on vendorID.
            if (vendors.Exists(x => x.vendorID == ((Control)txtVendorID).Text))
            {
                ((Control)sender).BackColor = Color.Red;
                ((Control)sender).ForeColor = SystemColors.HighlightText;
                MessageBox.Show("Vendor already exists");
                ((Control)sender).Text = "";
                ((Control)sender).Focus();
                return;
            }

            ((Control)sender).BackColor = Color.White;
            ((Control)sender).ForeColor = SystemColors.WindowText;
        }
        #endregion Events
    }
}
