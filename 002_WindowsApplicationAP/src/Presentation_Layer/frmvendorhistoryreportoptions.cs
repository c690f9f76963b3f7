/*
 * Collects a start date, end date and vendor for a vendor history report. Pressing Enter in the
 * end date, or closing its drop-down, loads the vendors for that range from APController, keeps
 * one entry per vendor name, sorts them by name and binds them to the combo. OK validates the
 * dates and the vendor text, then builds a VendorHistoryReportOptions from both dates and the
 * matching vendor and passes it to rptVendorHistory. The allVendors list is shared by loading and
 * OK, so vendors must be loaded before OK can resolve a vendor id. Enter and drop-down closing
 * move focus from start date to end date, then to the vendor combo, then to OK.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Input;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmVendorHistoryReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Supplies the vendors that have records within a date range.
        /// </summary>
        private APController apc = new APController();
        /// <summary>
        /// Stays null until initCmbVendorName runs with both dates filled; verifyFormEntries and
        /// btnOk_Click both read it.
        /// </summary>
        private List<MainVendor> allVendors = null;

        public frmVendorHistoryReportOptions()
        {
            InitializeComponent();
            initForm();
        }

        public void initForm()
        {
            // DBNull blanks the date edits so their Text is empty, which every empty-date check on
            // this form relies on.
            startDate.Value = DBNull.Value;
            endDate.Value = DBNull.Value;
            startDate.Select();
        }

        public List<MainVendor> vendorHandler()
        {
            // Both Text values go through Convert.ToDateTime, so callers must make sure neither
            // date is empty first.
            List<MainVendor> unique = apc.populateRegisteredUnregisteredVendors(Convert.ToDateTime(startDate.Text), Convert.ToDateTime(endDate.Text));

            // Keeps the first record for each vendor name in the order returned, e.g. A(id 1),
            // B(id 2), A(id 3) gives A(1), B(2).
            List<MainVendor> uniqueVendors = unique
                .GroupBy(x => x.vendorName)
                .Select(x => x.First())
                .ToList();

            return uniqueVendors;
        }
        private void initCmbVendorName()
        {
            if (startDate.Text == string.Empty || endDate.Text == string.Empty)
            {
                return;
            }
            allVendors = vendorHandler();
            allVendors = allVendors.OrderBy(i => i.vendorName).ToList();
            // With no vendors in the range, the combo is cleared and allVendors is now empty,
            // so verifyFormEntries shows "No vendor found" when the combo text is empty.
            if (allVendors.Count == 0)
            {
                cmbVendorName.DataSource = null;
                cmbVendorName.Text = string.Empty;
                return;
            }
            cmbVendorName.DataSource = allVendors;

            cmbVendorName.BackColor = Color.White;
            // Must come after the DataSource assignment, because the display columns are built
            // from the bound list; the id stays as the value member but is hidden.
            cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;

            cmbVendorName.ValueMember = "id";
            cmbVendorName.DisplayMember = "vendorName";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;
            cmbVendorName.DropDownWidth = 200;

            // Preselects the alphabetically first vendor, so a loaded range never leaves the combo
            // blank.
            cmbVendorName.Text = allVendors[0].vendorName;


        }

        public bool verifyFormEntries()
        {
            //VALIDATION
            if (startDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter start date.", "Blank Date Field",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                startDate.Focus();
                return false;
            }

            else if (endDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter end date.", "Blank Date Field",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                endDate.Focus();
                return false;
            }

            // Compares the parsed dates, so equal start and end dates pass as a one-day range.
            int result = DateTime.Compare(Convert.ToDateTime(startDate.Text), Convert.ToDateTime(endDate.Text)); //startdate is less or equal to end date
                                                                                                                 //result == 0 dates are same
                                                                                                                 //result < 0 startdate is less than end 
                                                                                                                 //result > 0 start > end false
            if (result > 0) // wrong dates
            {
                MessageBox.Show("Start date can't be greater than end date.", "Incorrect Range Input",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                endDate.Focus();
                return false;
            }

            else if (cmbVendorName.Text == string.Empty)
            {
                // A null or empty list means no range has produced vendors yet, as opposed to a
                // loaded list with nothing selected.
                if (allVendors == null || allVendors.Count == 0)
                {
                    MessageBox.Show("No vendor found. \n Please enter range.", "Empty Field",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbVendorName.Focus();
                }
                else
                {
                    MessageBox.Show("Please enter vendor name.", "Empty Field",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    startDate.Focus();
                }
                return false;
            }

            return true;
        }
        private void btnOk_Click(object sender, EventArgs e)
        {
            //VALIDATE THE FORM
            if (!verifyFormEntries())
            {
                return;
            }

            //CREATE OBJECT
            VendorHistoryReportOptions vend = new VendorHistoryReportOptions();
            vend.startDate = Convert.ToDateTime(startDate.Text);
            vend.endDate = Convert.ToDateTime(endDate.Text);
            // Names are unique after vendorHandler, so this finds at most one vendor; if none
            // matches, idVendor and vendorName keep their defaults.
            MainVendor vendd = allVendors.Find(i => i.vendorName == cmbVendorName.Text);
            if (vendd != null)
            {
                vend.idVendor = vendd.id;
                vend.vendorName = vendd.vendorName;
            }
            //OPEN REPORT
            rptVendorHistory rpt = new rptVendorHistory(vend);
        }
        private void btnCancel_Click(object sender, EventArgs e)
        {
            //CLOSE FORM
            this.Close();
        }
        private void startDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            endDate.Focus();
        }
        private void startDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter jumps to the end date, and Handled keeps the key from being processed further.
            if (e.KeyChar == '\r')
            {
                endDate.Focus();
                e.Handled = true;
            }
        }
        private void endDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            System.Windows.Forms.MessageBox.Show("1");
            initCmbVendorName();
            cmbVendorName.Focus();
        }
        private void endDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // Enter here loads the vendor list the same way closing the end-date drop-down
                // does.
                initCmbVendorName();
                cmbVendorName.Focus();
                e.Handled = true;
            }
        }
        private void cmbVendorName_Click(object sender, EventArgs e)
        {
            // Clicking the combo before both dates are set reports the first missing date and
            // moves focus to it.
            if (startDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter start date.", "Empty Field",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                startDate.Focus();
                return;
            }
            else if (endDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter end date.", "Empty Field",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                endDate.Focus();
                return;
            }
        }
        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Once a vendor is chosen, focus moves straight to OK.
            btnOk.Focus();
        }
    }
}
