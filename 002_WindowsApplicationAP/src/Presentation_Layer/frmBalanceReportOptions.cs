/*
 * Collects a date choice for the balance report and opens the report with it. The constructor
 * blanks all three date pickers, checks the as-of button and runs its change handler so only the
 * matching pickers are enabled. On OK, IsTheDateValid checks the inputs for the chosen mode.
 * BalanceReportOptions is then filled either from the controller's smallest date up to the as-of
 * date, or from the chosen start and end dates with dateRange set, and handed to a new rptBalance.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Options of the balance report, as those of the As Of Invoice report: all invoices up to a
    /// date, or the invoices dated within a range.
    /// </summary>
    public partial class frmBalanceReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        APController apc = new APController();

        public frmBalanceReportOptions()
        {
            InitializeComponent();
            asOfDate.Value = DBNull.Value;
            startingDate.Value = DBNull.Value;
            endingDate.Value = DBNull.Value;
            rbAsOfDate.Checked = true;
            // Called directly so the enabled states match the checked button from the start.
            rbAsOfDate_CheckedChanged(this, EventArgs.Empty);
            asOfDate.Select();
        }

        private DateTime dateOf(C1.Win.C1Input.C1DateEdit date)
        {
            // Value must hold a DateTime, since a DBNull value makes the cast throw, so
            // IsTheDateValid runs first. The time of day is dropped, so 14:30 on a date compares
            // equal to midnight on it.
            return ((DateTime)date.Value).Date;
        }

        private bool IsTheDateValid()
        {
            if (rbAsOfDate.Checked)
            {
                // The as-of branch returns here, so the range pickers are never checked in that
                // mode.
                if (asOfDate.Text == "")
                {
                    MessageBox.Show("Please select a date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    asOfDate.Focus();
                    return false;
                }
                return true;
            }
            if (startingDate.Text == "")
            {
                MessageBox.Show("Please select a starting date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                startingDate.Focus();
                return false;
            }
            if (endingDate.Text == "")
            {
                MessageBox.Show("Please select an ending date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                endingDate.Focus();
                return false;
            }
            // Equal dates pass, giving a one-day range.
            if (dateOf(startingDate) > dateOf(endingDate))
            {
                MessageBox.Show("Ending date is smaller than the starting date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                endingDate.Focus();
                return false;
            }
            return true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            if (!IsTheDateValid())
                return;

            BalanceReportOptions options = new BalanceReportOptions();
            if (rbAsOfDate.Checked)
            {
                // From the oldest invoice on.
                options.startDate = apc.GetSmallestDate().Value;
                options.endDate = dateOf(asOfDate);
            }
            else
            {
                options.startDate = dateOf(startingDate);
                options.endDate = dateOf(endingDate);
                // Only the range branch sets this flag.
                options.dateRange = true;
            }

            // This form stays open after the report is created.
            new rptBalance(options);
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void rbAsOfDate_CheckedChanged(object sender, EventArgs e)
        {
            asOfDate.Enabled = rbAsOfDate.Checked;
            startingDate.Enabled = !rbAsOfDate.Checked;
            endingDate.Enabled = !rbAsOfDate.Checked;
            if (rbAsOfDate.Checked)
            {
                // Pickers that become disabled are blanked, so switching back starts empty.
                startingDate.Value = DBNull.Value;
                endingDate.Value = DBNull.Value;
            }
            else
                asOfDate.Value = DBNull.Value;
        }
    }
}
