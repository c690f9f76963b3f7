/*
 * Collects a date range and an optional single vendor for a history report, then passes them to
 * rptHistory in a HistoryReportOptions object. Both dates start empty, and pressing Enter or
 * closing a calendar moves focus from start date to end date to OK. Ticking the vendor checkbox
 * requires both dates first, then fills a combo with the vendors for that period from
 * APController, one per name and sorted; the combo is visible only while the box is ticked. OK
 * checks that both dates are present and that the start is not after the end before building the
 * options.
 */
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmHistoryReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Supplies the setup data and the vendor lists for a date range.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// Vendor list bound to the combo, rebuilt each time the checkbox is ticked.
        /// </summary>
        List<MainVendor> allVendors = null;
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.Label lblAgingReportOptions;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label lblEndDate;
        private System.Windows.Forms.Label lblStartDate;
        private C1.Win.C1Input.C1DateEdit startDate;
        private C1.Win.C1Input.C1DateEdit endDate;
        private C1.Win.C1Input.C1CheckBox chkBoxDisplaySelectedVendors;
        private C1.Win.C1List.C1Combo cmbVendorName;

        public frmHistoryReportOptions()
        {
            InitializeComponent();
            // Runs after InitializeComponent so its values replace the designer's, which set both
            // dates to DateTime(0).
            initForm();
        }

        public void initForm()
        {
            APSetup APS = apc.populateAPSetup();
            // With EmptyAsNull set in the designer, DBNull shows an empty field, which is what the
            // empty-text checks elsewhere test for.
            startDate.Value = DBNull.Value;
            endDate.Value = DBNull.Value;
            cmbVendorName.Visible = false;
            startDate.Focus();
            startDate.Select();
        }

        public List<MainVendor> vendorHandler()
        {
            // Parses the displayed date text, so both dates must be filled in before this is
            // called; the checkbox handler ensures that.
            List<MainVendor> allVendors = apc.populateRegisteredUnregisteredVendors(Convert.ToDateTime(startDate.Text), Convert.ToDateTime(endDate.Text));
            // Keeps the first vendor for each name, e.g. two "Acme" rows with IDs 4 and 9 become
            // one row, whichever came first.
            return allVendors.GroupBy(x => x.vendorName).Select(x => x.First()).ToList();
        }

        private void initCmbVendorName()
        {
            allVendors = vendorHandler();
            // Sorting puts the alphabetically first vendor at index 0, which becomes the default
            // selection below.
            allVendors = allVendors.OrderBy(i => i.vendorName).ToList();
            // With no vendors in the period the combo is cleared, so no earlier vendor is passed
            // as the selected vendor.
            if (allVendors.Count == 0)
            {
                cmbVendorName.DataSource = null;
                cmbVendorName.Text = string.Empty;
                return;
            }
            cmbVendorName.DataSource = allVendors;
            cmbVendorName.BackColor = Color.White;
            cmbVendorName.ValueMember = "vendorID";
            // The combo shows names but carries vendorID as its value.
            cmbVendorName.DisplayMember = "vendorName";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;
            cmbVendorName.DropDownWidth = 200;
            cmbVendorName.Text = allVendors[0].vendorName;
        }

        private void startDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            endDate.Focus();
            return;
        }

        private void startDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                endDate.Focus();
                // Marks Enter as consumed so the date control does not process it further after
                // focus moves.
                e.Handled = true;
                return;
            }
        }

        private void endDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            btnOk.Focus();
            return;
        }

        private void endDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                btnOk.Focus();
                e.Handled = true;
                return;
            }
        }

        private void chkBoxDisplaySelectedVendors_Click(object sender, EventArgs e)
        {
            if (startDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter a start date first", "Date Entry Error",
                MessageBoxButtons.OK, MessageBoxIcon.Warning);
                // Unticks the box so the hidden combo and the checkbox state stay in step.
                chkBoxDisplaySelectedVendors.Checked = false;
                startDate.Focus();
                return;
            }

            if (endDate.Text == string.Empty)
            {
                MessageBox.Show("Please enter an end date first", "Date Entry Error",
                MessageBoxButtons.OK, MessageBoxIcon.Warning);
                chkBoxDisplaySelectedVendors.Checked = false;
                endDate.Focus();
                return;
            }

            if (chkBoxDisplaySelectedVendors.Checked)
            {
                cmbVendorName.Visible = true;
                // Reloads on every tick, so changing the dates and ticking again refreshes the
                // list for the new period.
                initCmbVendorName();
            }
            else
            {
                cmbVendorName.Visible = false;
            }
        }

        public bool verifyFormEntries()
        {
            if (startDate.Text == "")
            {
                MessageBox.Show("Please enter a start date");
                startDate.Focus();
                return false;
            }

            if (endDate.Text == "")
            {
                MessageBox.Show("Please enter an end date");
                endDate.Focus();
                return false;
            }

            // Equal dates give 0 and pass, so a single-day range such as 1 to 1 March is accepted;
            // only a start later than the end is refused.
            int dateCompare = DateTime.Compare(Convert.ToDateTime(startDate.Text), Convert.ToDateTime(endDate.Text));

            if (dateCompare > 0)
            {
                MessageBox.Show("The start date cannot be after the end date");
                endDate.Focus();
                return false;
            }

            return true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Verify any entries that should have been made were made
            if (verifyFormEntries() == false) return;

            // Create the options object
            HistoryReportOptions hro = new HistoryReportOptions();

            // Fill the options with data from the form
            hro.startDate = Convert.ToDateTime(startDate.Text);
            hro.endDate = Convert.ToDateTime(endDate.Text);
            // When unticked, selectedVendor is left unset on the options object.
            if (chkBoxDisplaySelectedVendors.Checked)
            {
                // The combo's display text, the vendor name, is used rather than its vendorID
                // value.
                hro.selectedVendor = cmbVendorName.Text;
            }

            // Run the report
            rptHistory rptH = new rptHistory(hro);
        }

        private void cmbVendorId_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Always lets the base form release its own resources, whether or not designer
            // components exist.
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-built layout; it also connects the click, key-press and drop-down handlers
        /// above to their controls.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmHistoryReportOptions));
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblAgingReportOptions = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblEndDate = new System.Windows.Forms.Label();
            this.lblStartDate = new System.Windows.Forms.Label();
            this.startDate = new C1.Win.C1Input.C1DateEdit();
            this.endDate = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxDisplaySelectedVendors = new C1.Win.C1Input.C1CheckBox();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            this.SuspendLayout();
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(356, 206);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 127;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(226, 206);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 126;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblAgingReportOptions
            // 
            this.lblAgingReportOptions.AutoSize = true;
            this.lblAgingReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblAgingReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAgingReportOptions.Location = new System.Drawing.Point(40, 17);
            this.lblAgingReportOptions.Name = "lblAgingReportOptions";
            this.lblAgingReportOptions.Size = new System.Drawing.Size(167, 15);
            this.lblAgingReportOptions.TabIndex = 125;
            this.lblAgingReportOptions.Text = "History Report Options";
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(28, 28);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(442, 172);
            this.c1InputPanel3.TabIndex = 124;
            // 
            // lblEndDate
            // 
            this.lblEndDate.AutoSize = true;
            this.lblEndDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndDate.Location = new System.Drawing.Point(50, 83);
            this.lblEndDate.Name = "lblEndDate";
            this.lblEndDate.Size = new System.Drawing.Size(58, 15);
            this.lblEndDate.TabIndex = 128;
            this.lblEndDate.Text = "End Date:";
            // 
            // lblStartDate
            // 
            this.lblStartDate.AutoSize = true;
            this.lblStartDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartDate.Location = new System.Drawing.Point(50, 56);
            this.lblStartDate.Name = "lblStartDate";
            this.lblStartDate.Size = new System.Drawing.Size(61, 15);
            this.lblStartDate.TabIndex = 129;
            this.lblStartDate.Text = "Start Date:";
            // 
            // startDate
            // 
            this.startDate.AutoSize = false;
            this.startDate.BackColor = System.Drawing.Color.White;
            this.startDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.startDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.DisplayFormat.EmptyAsNull = true;
            this.startDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.startDate.EditFormat.EmptyAsNull = true;
            this.startDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.startDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.Location = new System.Drawing.Point(135, 57);
            this.startDate.Name = "startDate";
            this.startDate.Size = new System.Drawing.Size(124, 20);
            this.startDate.TabIndex = 130;
            this.startDate.Tag = null;
            this.startDate.Value = new System.DateTime(((long)(0)));
            this.startDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.startDate_DropDownClosed);
            this.startDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startDate_KeyPress);
            // 
            // endDate
            // 
            this.endDate.AutoSize = false;
            this.endDate.BackColor = System.Drawing.Color.White;
            this.endDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.endDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.DisplayFormat.EmptyAsNull = true;
            this.endDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.endDate.EditFormat.EmptyAsNull = true;
            this.endDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.endDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.Location = new System.Drawing.Point(135, 84);
            this.endDate.Name = "endDate";
            this.endDate.Size = new System.Drawing.Size(124, 20);
            this.endDate.TabIndex = 131;
            this.endDate.Tag = null;
            this.endDate.Value = new System.DateTime(((long)(0)));
            this.endDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.endDate_DropDownClosed);
            this.endDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endDate_KeyPress);
            // 
            // chkBoxDisplaySelectedVendors
            // 
            this.chkBoxDisplaySelectedVendors.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxDisplaySelectedVendors.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxDisplaySelectedVendors.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplaySelectedVendors.ForeColor = System.Drawing.Color.Black;
            this.chkBoxDisplaySelectedVendors.Location = new System.Drawing.Point(57, 110);
            this.chkBoxDisplaySelectedVendors.Name = "chkBoxDisplaySelectedVendors";
            this.chkBoxDisplaySelectedVendors.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxDisplaySelectedVendors.Size = new System.Drawing.Size(288, 31);
            this.chkBoxDisplaySelectedVendors.TabIndex = 134;
            this.chkBoxDisplaySelectedVendors.Text = "Display selected vendor only";
            this.chkBoxDisplaySelectedVendors.UseVisualStyleBackColor = true;
            this.chkBoxDisplaySelectedVendors.Value = null;
            this.chkBoxDisplaySelectedVendors.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxDisplaySelectedVendors.Click += new System.EventHandler(this.chkBoxDisplaySelectedVendors_Click);
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoDropDown = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftUp;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(79, 147);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(266, 20);
            this.cmbVendorName.TabIndex = 133;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // frmHistoryReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(503, 247);
            this.Controls.Add(this.chkBoxDisplaySelectedVendors);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.endDate);
            this.Controls.Add(this.startDate);
            this.Controls.Add(this.lblStartDate);
            this.Controls.Add(this.lblEndDate);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblAgingReportOptions);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmHistoryReportOptions";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "History Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

    }
}
