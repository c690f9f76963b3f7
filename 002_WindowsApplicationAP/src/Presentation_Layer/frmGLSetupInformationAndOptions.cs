/*
 * Loads the G/L setup row, or a fresh GLSetup when the table is empty, into a month list and text
 * boxes. The month is stored as a 1-based number string, so the list index is shifted by one each
 * way. OK checks that a month is picked, writes every field back to the same object, and inserts
 * or updates it before closing.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// G/L setup information: the month the business year ends in (read by the chart of accounts,
    /// cash flow and annual reports), the name reports are prepared by and their closing
    /// statement. Adds the setup row when there is none yet.
    /// </summary>
    public partial class frmGLSetupInformationAndOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        APController apc = new APController();
        /// <summary>
        /// Filled by initData and reused by btnOk_Click, so the save writes back into the object
        /// that was loaded.
        /// </summary>
        GLSetup glSetup = null;

        public frmGLSetupInformationAndOptions()
        {
            InitializeComponent();
            initData();
        }

        private void initData()
        {
            cmbYearEndMonth.DataMode = C1.Win.C1List.DataModeEnum.AddItem;
            cmbYearEndMonth.ColumnHeaders = false;
            // The list order fixes the mapping: index 0 is month "1", so a stored "12" selects
            // index 11.
            foreach (string monthName in new string[] { CommonData.january, CommonData.february, CommonData.march, CommonData.april,
                CommonData.may, CommonData.june, CommonData.july, CommonData.august, CommonData.september,
                CommonData.october, CommonData.november, CommonData.december })
                cmbYearEndMonth.AddItem(monthName);

            if (apc.GlSetupEmpty())
                glSetup = new GLSetup();
            else
                glSetup = apc.PopulateGLSetup();

            int month;
            // A stored value that is not a whole number from 1 to 12 leaves no month selected, so
            // the user must pick one before OK succeeds.
            if (int.TryParse(glSetup.businessYearEnd, out month) && month >= 1 && month <= 12)
                cmbYearEndMonth.SelectedIndex = month - 1;
            txtPreparedBy.Text = glSetup.preparedBy;
            txtClosingStatement.Text = glSetup.closingStatement;
            txtReportHeader1.Text = glSetup.reportHeader1;
            txtReportHeader2.Text = glSetup.reportHeader2;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Returning here keeps the form open with nothing saved.
            if (cmbYearEndMonth.SelectedIndex < 0)
            {
                MessageBox.Show("Please select the month the business year ends in.", "Year End Month Required",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbYearEndMonth.Focus();
                return;
            }

            // This reverses the load mapping: index 11 is saved as "12".
            glSetup.businessYearEnd = (cmbYearEndMonth.SelectedIndex + 1).ToString();
            glSetup.preparedBy = txtPreparedBy.Text;
            glSetup.closingStatement = txtClosingStatement.Text;
            glSetup.reportHeader1 = txtReportHeader1.Text;
            glSetup.reportHeader2 = txtReportHeader2.Text;

            // An id of 0 means the row has not been stored yet, so it is inserted; any other id
            // updates the existing row.
            if (glSetup.id == 0)
                apc.SaveGLSetup(glSetup);
            else
                apc.UpdateGLSetup(glSetup);

            DialogResult = DialogResult.OK;
            Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            Close();
        }
    }
}
