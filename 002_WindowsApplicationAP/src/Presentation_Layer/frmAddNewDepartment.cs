/*
 * Trims the code and name, requires both, rejects a code already stored, then saves the department
 * through the controller. Each failed check shows a message, focuses the field to fix and keeps
 * the dialog open; Cancel closes without saving.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Adds a department (code and name) to the company. Opened from an entry grid with the code
    /// the user typed; closes with OK once the department is saved, so the caller can look it up
    /// again by that code.
    /// </summary>
    public partial class frmAddNewDepartment : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// One controller per form, used both to load the stored departments and to save the new
        /// one.
        /// </summary>
        APController apc = new APController();

        public frmAddNewDepartment(string departmentID)
        {
            InitializeComponent();
            txtDepartmentID.Text = departmentID;
            // An empty code puts the cursor in the code box; a code passed in sends it straight to
            // the name.
            if (departmentID == string.Empty)
                txtDepartmentID.Select();
            else
                txtDepartmentName.Select();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Trimming writes back to the boxes, so the duplicate check and the saved record both
            // use the trimmed text.
            txtDepartmentID.Text = txtDepartmentID.Text.Trim();
            txtDepartmentName.Text = txtDepartmentName.Text.Trim();

            if (txtDepartmentID.Text == string.Empty)
            {
                MessageBox.Show("Please enter a department code.", "Department Code Required", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtDepartmentID.Focus();
                return;
            }
            if (txtDepartmentName.Text == string.Empty)
            {
                MessageBox.Show("Please enter a department name.", "Department Name Required", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtDepartmentName.Focus();
                return;
            }
            List<MainDepartments> depts = apc.populateMainDepartments();
            // Codes are compared with case-sensitive string equality, so "ADM" and "adm" count as
            // different departments.
            if (depts.Exists(d => d.departmentID == txtDepartmentID.Text))
            {
                MessageBox.Show("Department " + txtDepartmentID.Text + " already exists.", "Department Already Exists", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtDepartmentID.Focus();
                return;
            }

            MainDepartments dept = new MainDepartments();
            dept.departmentID = txtDepartmentID.Text;
            dept.departmentName = txtDepartmentName.Text;
            // Both dates are today's date with no time part.
            dept.createDate = DateTime.Today;
            dept.changeDate = DateTime.Today;
            apc.SaveMainDepartments(dept);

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
