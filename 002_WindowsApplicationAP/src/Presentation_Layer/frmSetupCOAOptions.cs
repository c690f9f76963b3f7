using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Lets the user choose how the chart of accounts is set up: the default chart, a template,
    /// one's own groups, or a copy from another company. The chosen form does the work; this one
    /// closes with OK once that form has closed with OK.
    /// </summary>
    public partial class frmSetupCOAOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        public frmSetupCOAOptions()
        {
            InitializeComponent();
            rbDefaultCOA.Checked = true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            Form frm;
            if (rbDefaultCOA.Checked)
                frm = new frmCreateDefaultCOA();
            else if (rbTemplateCOA.Checked)
                frm = new frmCreateCOAFromTemplates();
            else if (rbYourOwnCOA.Checked)
                frm = new frmCreateYourOwnCOA();
            else
                frm = new frmImportAccounts();

            if (frm is C1.Win.C1Ribbon.C1RibbonForm)
                ((C1.Win.C1Ribbon.C1RibbonForm)frm).VisualStyle = APGlobalVariables.visualStyle;

            // The choice stays open when the chosen form is closed without creating the chart.
            if (frm.ShowDialog() == DialogResult.OK)
            {
                DialogResult = DialogResult.OK;
                Close();
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            Close();
        }
    }
}
