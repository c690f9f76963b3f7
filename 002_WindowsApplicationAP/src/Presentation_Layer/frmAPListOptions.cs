/*
 * Runs a dialog that collects AP list options: a due-date range, an optional vendor and department
 * filter, and a print order. The constructor fills the vendor and department combos from
 * APController and stores the loaded lists in fields. The two checkboxes enable or clear the
 * filter combos. The vendor code and vendor name combos are kept in step by looking each other up
 * in the shared vendors list. Pressing Enter moves focus forward through the fields. OK validates
 * the dates, then copies the choices into an APListOptions.
 */
#region

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_AP.Business_Layer;

#endregion

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAPListOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Source of the vendor and department lists loaded in the InitCmb methods.
        /// </summary>
        private readonly APController apc;
        /// <summary>
        /// Shared by both vendor combos and the vendor lookups; each InitCmbVendorCode or
        /// InitCmbVendorName call replaces it, so after InitForm it holds the name-sorted list.
        /// </summary>
        private List<MainVendor> vendors;
        private List<MainDepartments> depts;

        /// <summary>
        /// The list fields start null and are filled by InitForm, which must run after
        /// InitializeComponent because it configures the controls that call creates.
        /// </summary>
        public frmAPListOptions()
        {
            apc     = new APController();
            vendors = null;
            depts   = null;
            InitializeComponent();
            InitForm();
        }
        public void InitForm()
        {
            // Clearing both dates to DBNull leaves their text empty, so IsTheDateValid asks the
            // user for both dates before OK can proceed.
            startingDueDate.Value   = DBNull.Value;
            endingDueDate.Value     = DBNull.Value;
            

            // InitCmbVendorName runs second, so the vendors field ends up holding the list sorted
            // by name.
            InitCmbVendorCode();
            InitCmbVendorName();
            InitCmbDept();

            rbVendor.Checked = true;
            // The filter combos stay disabled until their checkbox is ticked.
            cmbVendorCode.Enabled = false;
            cmbVendorName.Enabled = false;
            cmbDepts.Enabled = false;

        }

        #region InitCombos
        private void InitCmbDept()
        {
            // The department list is filtered before binding, so the special all-departments entry
            // never appears in the dropdown.
            depts = apc.populateMainDepartments();
            depts = DeptSpecialCase(depts);

            cmbDepts.DataSource = depts;
            cmbDepts.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDepts.ValueMember = "id";
            cmbDepts.DisplayMember = "departmentID";
            cmbDepts.ColumnHeaders = false;
            cmbDepts.ExtendRightColumn = true;

            // Each column is sized to its widest entry, and the dropdown is as wide as both
            // columns together.
            int col1Width = GetDropDownWidthCol1(cmbDepts, "departmentID");
            int col2Width = GetDropDownWidthCol2(cmbDepts, "departmentName");
            cmbDepts.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDepts.Splits[0].DisplayColumns["departmentName"].Width = col2Width;

            cmbDepts.DropDownWidth = col1Width + col2Width;
        }
        private void InitCmbVendorCode()
        {
            
            vendors = apc.populateMainVendors();
            vendors = vendors.OrderBy(x => x.vendorID).ToList();

            // With no vendors the combo is left unbound and unsized, because the column lookups
            // below need a bound list.
            if (vendors.Count == 0) return;

            cmbVendorCode.DataSource = vendors;
            cmbVendorCode.BackColor = Color.White;//disable background

            // Only the vendorID and vendorName columns stay visible; id is kept as the
            // ValueMember.
            cmbVendorCode.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Visible = false;

            cmbVendorCode.ValueMember = "id";
            cmbVendorCode.DisplayMember = "vendorID";
            cmbVendorCode.ColumnHeaders = false;
            cmbVendorCode.ExtendRightColumn = true;

            int col1Width = GetDropDownWidthCol1(cmbVendorCode, "vendorID");
            int col2Width = GetDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorCode.Splits[0].DisplayColumns["vendorID"].Width = col1Width;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Width = col2Width;

            cmbVendorCode.DropDownWidth = col1Width + col2Width;

        }
        private void InitCmbVendorName()
        {
            // Reloads and re-sorts by name, replacing the code-sorted list stored by
            // InitCmbVendorCode.
            vendors = apc.populateMainVendors();
            vendors = vendors.OrderBy(x => x.vendorName).ToList();

            if (vendors.Count == 0) return;

            cmbVendorName.DataSource = vendors;
            cmbVendorName.BackColor = Color.White;//disable background

            cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["vendorID"].Visible = false;

            cmbVendorName.ValueMember = "id";
            cmbVendorName.DisplayMember = "vendorName";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;

            // The width is measured over cmbVendorCode's rows and its font, not this combo's.
            int col2Width = GetDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = col2Width;

            cmbVendorName.DropDownWidth = col2Width;
            
        }
        #endregion

        #region Extra Functions
        /// <summary>
        /// Removes only the first entry whose departmentID matches the all-departments code. The
        /// same list is changed in place and returned.
        /// </summary>
        private List<MainDepartments> DeptSpecialCase(List<MainDepartments> d)
        {
            int index = d.FindIndex(i => i.departmentID == StaticAP.SpecialCaseCodeAllDepartments);
            if (index != -1) d.RemoveAt(index);
            return d;
        }

        //Calculates the width required for given dropdown to hold the contents of the specified column
        public int GetDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Returns the widest rendered text in the column, with a floor of 20 px; an empty list
            // also gives 20. For example, rows measuring 15, 48 and 33 px give 48.
            string s = string.Empty;
            int maxWidth = 20;
            int txtWidth = 0;
            for (int x = 0; x < cmb.ListCount; x++)
            {
                s = cmb.GetItemText(x, colName);
                txtWidth = TextRenderer.MeasureText(s, cmb.Font).Width;
                if (txtWidth > maxWidth)
                {
                    maxWidth = txtWidth;
                }
            }
            return maxWidth;
        }

        //Calculates the width required for given dropdown to hold the contents of the specified column
        public int GetDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Same as GetDropDownWidthCol1 plus room for a vertical scroll bar. For example, a
            // widest row of 48 px with a 17 px scroll bar gives 65.
            string s = string.Empty;
            int maxWidth = 20;
            int txtWidth = 0;
            for (int x = 0; x < cmb.ListCount; x++)
            {
                s = cmb.GetItemText(x, colName);
                txtWidth = TextRenderer.MeasureText(s, cmb.Font).Width;
                if (txtWidth > maxWidth)
                {
                    maxWidth = txtWidth;
                }
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Highlights the focused input. For combos the editor colour is set rather than BackColor,
        /// because the editor is the visible text area.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1TextBox)
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
        }
        /// <summary>
        /// Restores the white background set in the designer when focus leaves.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.White;
            else if (sender is C1TextBox)
                ((C1TextBox)sender).BackColor = Color.White;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
        }

        #endregion

        #region InputValidation
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Enter moves focus to the ending date and is marked handled so the control does not act
        /// on the key itself.
        /// </summary>
        private void startingDueDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                endingDueDate.Focus();
                e.Handled = true;
            }
        }
        private void endingDueDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                // Select is used so the checkbox takes focus even though its TabStop is false.
                chkBoxDisplaySelectedVendor.Select();
                e.Handled = true;
            }
        }
        private void chkBoxDisplaySelectedVendor_Click(object sender, EventArgs e)
        {
            // Ticking reloads the name combo, which also replaces the vendors field with a fresh
            // name-sorted list.
            if (chkBoxDisplaySelectedVendor.Checked)
            {
                cmbVendorCode.Enabled = true;
                cmbVendorName.Enabled = true;
                InitCmbVendorName();
            }
            else
            {
                // Unticking clears both combo texts, so btnOk_Click leaves idVendor unset.
                cmbVendorCode.Text = string.Empty;
                cmbVendorName.Text = string.Empty;
                cmbVendorCode.Enabled = false;
                cmbVendorName.Enabled = false;
            }
        }
        private void chkBoxDisplaySelectedDepartment_Click(object sender, EventArgs e)
        {
            if (chkBoxDisplaySelectedDepartment.Checked)
            {
                cmbDepts.Enabled = true;
                
            }
            else
            {
                cmbDepts.Text = string.Empty;
                cmbDepts.Enabled = false;
            }
        }
        //IMPORTANT CONVERSION FUNCTION!!! DATABASE DOES NOT ACCEPT C1DATE, although it takes DateTime
        private DateTime ConvertToDateTime(C1DateEdit date)
        {
            // Keeps only the date part. For example, 2013-12-31 15:21:07 becomes 2013-12-31 00:00.
            // Value must hold a DateTime; unboxing DBNull throws, which is why IsTheDateValid
            // checks for empty text first.
            int Year = 0;
            int Month = 0;
            int Day = 0;

            Year = ((DateTime)date.Value).Year;
            Month = ((DateTime)date.Value).Month;
            Day = ((DateTime)date.Value).Day;

            return new DateTime(Year, Month, Day);
        }

        private long GetIdVendor()
        {
            // Matches on the code text, not SelectedValue. The first vendor with that vendorID
            // wins, and 0 is returned when none matches.
            long vendorFK = 0;
            MainVendor v = vendors.Find(i => i.vendorID == cmbVendorCode.Text);
            if (v != null) vendorFK = v.id;
            return vendorFK;
        }
        private long GetIdDept()
        {
            // Same lookup as GetIdVendor, matching department text against departmentID; returns 0
            // when nothing matches.
            long deptFK = 0;
            MainDepartments d = depts.Find(i => i.departmentID == cmbDepts.Text);
            if (d != null) deptFK = d.id;
            return deptFK;
        }
        #endregion

        #region InputValidation
        private bool IsTheDateValid()
        {
            // The starting date is checked before the ending date. The first missing one gets the
            // message and focus, and the comparison runs only when both are filled.
            if (startingDueDate.Text == "")
            {
                MessageBox.Show("Error: Please enter a Starting Due Date to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                startingDueDate.Focus();
                return false;
            }
            else if (endingDueDate.Text == "")
            {
                MessageBox.Show("Error: Please enter an Ending Due Date to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                endingDueDate.Focus();
                return false;
            }
            else
            {
                // Compares date parts only. Equal dates give 0 and pass, so a one-day range is
                // allowed.
                int result = DateTime.Compare(ConvertToDateTime(startingDueDate), ConvertToDateTime(endingDueDate));
                if (result > 0)
                {
                    MessageBox.Show("Error: 'Starting Due Date' cannot be greater than 'Ending Due Date'. Please enter valid dates to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    endingDueDate.Focus();
                    return false;
                }
                else return true;
            }
        }
        private bool VerifyFormValidInformation()
        {
            if (IsTheDateValid())
                return true;
            return false;
        }
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (!VerifyFormValidInformation()) return;

            
            // Dates are copied only after validation, so both DateEdit values are known to be
            // non-empty here.
            APListOptions myAPListOptions = new APListOptions();
            myAPListOptions.startDueDate = ConvertToDateTime(startingDueDate);
            myAPListOptions.endDueDate = ConvertToDateTime(endingDueDate);

            // idVendor is assigned only when both vendor combos show text; an unticked vendor
            // checkbox always leaves them empty.
            if (cmbVendorCode.Text != string.Empty && cmbVendorName.Text != string.Empty) myAPListOptions.idVendor = GetIdVendor();
            if (cmbDepts.Text != string.Empty ) myAPListOptions.idDept = GetIdDept();

            // rbVendor is checked in InitForm, so one of the two order flags is true unless the
            // user clears both radio buttons.
            myAPListOptions.printOrderCriteriaByVendor = rbVendor.Checked;
            myAPListOptions.printOrderCriteriaByDueDate = rbDueDate.Checked;
        }
        #endregion
        #region Movement
        private void cmbDepts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            btnOk.Focus();
        }
        private void cmbDepts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                // Enter is accepted only if the typed text matches a departmentID; otherwise an
                // error is shown and focus stays on the combo.
                var dept = depts.Find(i => i.departmentID == cmbDepts.Text);
                if (dept != null) btnOk.Focus();

                else
                {
                    MessageBox.Show("Error: Please select a 'Department' from the Code or Description dropdown. Please select a valid department to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDepts.Focus();
                }
                e.Handled = true;
            }
        }
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Copies the chosen vendor's name into the name combo so both combos show the same
            // vendor.
            var vendor = vendors.Find(i => i.vendorID == cmbVendorCode.Text);
            if (vendor != null) cmbVendorName.Text = vendor.vendorName;
            btnOk.Focus();
        }
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                // Empty code text passes focus to the name combo, so the vendor can be chosen by
                // name instead.
                if (cmbVendorCode.Text != string.Empty)
                {
                    var vendor = vendors.Find(i => i.vendorID == cmbVendorCode.Text);
                    if (vendor != null)
                    {
                        cmbVendorName.Text = vendor.vendorName;
                        btnOk.Focus();
                    }
                    else
                    {
                        MessageBox.Show("Error: Please select a 'Vendor Code' from the Code dropdown. Please select a valid Vendor Code to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbVendorCode.Focus();
                    }
                }
                else cmbVendorName.Focus();
                
            }
        }
        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The name match only confirms a real entry. The vendor is then fetched again by the
            // selected id, which picks the exact row even when two vendors share a name.
            var vendor = vendors.Find(i => i.vendorName == cmbVendorName.Text);
            if (vendor != null)
            {
                vendor = vendors.Find(i => i.id.ToString() == cmbVendorName.SelectedValue.ToString());
                cmbVendorCode.Text = vendor.vendorID;
            }
            btnOk.Focus();
        }
        private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                // Empty name text skips the vendor filter and goes straight to OK; typed text must
                // match a vendorName exactly, and the first match fills the code.
                if (cmbVendorName.Text != string.Empty)
                {
                    var vendor = vendors.Find(i => i.vendorName == cmbVendorName.Text);
                    if (vendor != null)
                    {
                        cmbVendorCode.Text = vendor.vendorID;
                        btnOk.Focus();
                    }
                    else
                    {
                        MessageBox.Show("Error: Please select a 'Vendor Description' from the Code dropdown. Please select a valid Description to continue.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbVendorName.Focus();
                    }
                }
                else btnOk.Focus();
            }
        }
        #endregion

        
    }
}
