using System;
using System.Windows.Forms;
using ErikEJ.SqlCe;
using System.Data.SqlServerCe;
using System.Data;
using C1.C1Report;
using C1.Win.C1Command;
using WindowsApplication_AP.Business_Layer;
using System.Data.Linq;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAsOfInvoiceOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        APController apc = new APController();

        public frmAsOfInvoiceOptions()
        {
            InitializeComponent();
            InitComponents();
        }

        private void InitComponents()
        {
            //set initial values
            asOfDate.Value = DBNull.Value;
            startingDate.Value = DBNull.Value;
            endingDate.Value = DBNull.Value;

            rbAsOfDate.Checked = true;
            DisableControlsRangeDate();

            asOfDate.Select();

        }//------------------End of InitComponents-------------------

        //------convert c1 date format to a regular datetime format--
        private DateTime ConvertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            //convert C1 date format to a regular datetime format
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;
            return new DateTime(year, month, day);
        }//------------------End of ConvertToDateTime-------------------

        //-------enable controls AsOfDate mode-------
        private void EnableControlsAsOfDate()
        {
            lblFromBeginning.Enabled = true;
            lblAsOfDate.Enabled = true;
            asOfDate.Enabled = true;

        }//------------------End of EnableControlsAsOfDate-------------------

        //-------enable controls Range Date mode-------
        private void EnableControlsRangeDate()
        {
            lblSelectAll.Enabled = true;
            lblStartingDate.Enabled = true;
            startingDate.Enabled = true;
            lblEndingDate.Enabled = true;
            endingDate.Enabled = true;

        }//------------------End of EnableControlsRangeDate-------------------

        //-------disable controls AsOfDate mode-------
        private void DisableControlsAsOfDate()
        {
            lblFromBeginning.Enabled = false;
            lblAsOfDate.Enabled = false;
            asOfDate.Enabled = false;

        }//------------------End of DisableControlsAsOfDate-------------------

        //-------disable controls Range Date mode-------
        private void DisableControlsRangeDate()
        {
            lblSelectAll.Enabled = false;
            lblStartingDate.Enabled = false;
            startingDate.Enabled = false;
            lblEndingDate.Enabled = false;
            endingDate.Enabled = false;
        }//------------------End of DisableControlsRangeDate-------------------

        //------validate to see if dates entered are valid---
        private bool IsTheDateValid()
        {
            if (rbAsOfDate.Checked)
            {
                if (asOfDate.Text == "")
                {
                    MessageBox.Show("Please select a date", "Validation Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    asOfDate.Focus();
                    return false;
                }
            }
            else {
                if (startingDate.Text == "") {
                    MessageBox.Show("Please select a starting date", "Validation Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    startingDate.Focus();
                    return false;
                }
                if (endingDate.Text == "") {
                    MessageBox.Show("Please select an ending date", "Validation Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    endingDate.Focus();
                    return false;
                }

                int result = DateTime.Compare(ConvertToDateTime(startingDate), ConvertToDateTime(endingDate));
                if (result > 0)
                {
                    MessageBox.Show("Ending date is smaller than the starting date", "Validation Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    endingDate.Focus();
                    return false;
                }
            }

            return true;
        }//-------------------End of IsTheDateValid----------------------

        //------verify if all entries are valid---
        private bool VerifyFormEntries()
        {
            if (IsTheDateValid())
                return true;

            return false;
        }//------------------End of VerifyFormEntries-------------------

        private void btnOk_Click(object sender, EventArgs e)
        {

            //verify if all entries are valid
            if (!VerifyFormEntries())
                return;

            //-----values to be passed to the report-------
            BalanceReportOptions options = new BalanceReportOptions();
            DateTime? start, end;

            //get options selected for transaction
            if (rbAsOfDate.Checked)
            {
                start = apc.GetSmallestDate().Value;
                end = ConvertToDateTime(asOfDate);
                options.startDate = start;
                options.endDate = end;
            }
            else {
                options.startDate = ConvertToDateTime(startingDate);
                options.endDate = ConvertToDateTime(endingDate);
                options.dateRange = true;
            }

            new rptAsOfInvoice(options);
        }//------------------End of btnOk_Click-------------------

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }//------------------End of btnCancel_Click-------------------

        private void rbAsOfDate_Click(object sender, EventArgs e)
        {
            //------clear controls-----
            EnableControlsAsOfDate();
            DisableControlsRangeDate();

            startingDate.Value = DBNull.Value;
            endingDate.Value = DBNull.Value;

            asOfDate.Select();

        }//------------------End of rbAsOfDate_Click-------------------

        private void rbRangeDate_Click(object sender, EventArgs e)
        {
            //------clear controls-----
            EnableControlsRangeDate();
            DisableControlsAsOfDate();

            asOfDate.Value = DBNull.Value;

            startingDate.Select();
        }//------------------End of rbRangeDate_Click-------------------

        private void asOfDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter) {
                btnOk.Focus();
                e.Handled = true;
            }
        }//------------------End of asOfDate_KeyPress-------------------

        private void asOfDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            btnOk.Focus();
        }//------------------End of asOfDate_DropDownClosed-------------------

        private void startingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter) {
                endingDate.Select();
                e.Handled = true;
            }
        }//------------------End of startingDate_KeyPress-------------------

        private void endingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter) {
                btnOk.Focus();
                e.Handled = true;
            }
        }//------------------End of endingDate_KeyPress-------------------

    }//------------------End of class frmAsOfInvoiceOptions-------------------
}//------------------End of namespace WindowsApplication_AP.Presentation_Layer-------------------
