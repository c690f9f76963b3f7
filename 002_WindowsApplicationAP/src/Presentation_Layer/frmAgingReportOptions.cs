/*
 * Collects the options for an aging report: an as-of date, three ascending aging intervals, sort
 * and totals-only flags, and optionally a single vendor. On construction it loads the AP setup
 * through APController, prefills the intervals from it and sets the date to today. Checking the
 * vendor box fills a hidden dropdown from the aging entries read for the current as-of date, with
 * one entry per vendor name. OK validates the fields in a fixed order, writes the intervals back
 * into the setup, saves it and then constructs rptAging with the chosen options.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using System.Collections.Generic;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAgingReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region attributes
        /// <summary>
        /// One controller serves every data call on this form: loading the setup, reading aging
        /// entries and saving the setup.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// Set in initForm; btnOk_Click overwrites its intervals and saves it, so initForm must run
        /// before OK is clicked.
        /// </summary>
        APSetup apSetup = null;
        /// <summary>
        /// Backing list for the vendor dropdown; vendorHandler appends to this same list rather
        /// than building a new one.
        /// </summary>
        List<MainVendor> vendors = null;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private C1.Win.C1List.C1Combo cmbVendorName;
        private System.Windows.Forms.Label lblIntervalForAging;
        private System.Windows.Forms.Label lblAsOfDate;
        private System.Windows.Forms.Label lblAgingReportOptions;
        private C1.Win.C1Input.C1CheckBox chkBoxSortByCustomerName;
        private C1.Win.C1Input.C1CheckBox chkBoxDisplayTotalsOnly;
        private C1.Win.C1Input.C1CheckBox chkBoxDisplaySelectedVendors;
        private C1.Win.C1Input.C1DateEdit asOfDate;
        private C1.Win.C1Input.C1TextBox txtAgingInterval1;
        private C1.Win.C1Input.C1TextBox txtAgingInterval2;
        private C1.Win.C1Input.C1TextBox txtAgingInterval3;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        #endregion

        #region init
        public frmAgingReportOptions()
        {
            InitializeComponent();
            // Must follow InitializeComponent, because initForm writes into controls that exist
            // only after the designer code has created them.
            initForm();
        }

        public void initForm()
        {
            apSetup = apc.populateAPSetup();
            vendors = new List<MainVendor>();

            asOfDate.Value = DateTime.Today;
            // The saved intervals become the defaults, so values confirmed with OK last time
            // reappear here.
            txtAgingInterval1.Text = apSetup.agingInterval1.ToString();
            txtAgingInterval2.Text = apSetup.agingInterval2.ToString();
            txtAgingInterval3.Text = apSetup.agingInterval3.ToString();
            // The dropdown stays hidden until the "Display Selected Vendor" box is checked.
            cmbVendorName.Visible = false;

            asOfDate.Select();
        }

        void initCmbVendorName()
        {
            // Clearing first keeps repeated checks of the box from piling up duplicate vendors,
            // since vendorHandler adds to this list.
            vendors.Clear();
            vendors = vendorHandler();
            // OrderBy returns a new list, so from here vendors points to a sorted copy and not the
            // list vendorHandler filled.
            vendors = vendors.OrderBy(i => i.vendorName).ToList();
            // With no vendors the method returns before binding, so the combo keeps whatever it
            // showed before.
            if (vendors.Count == 0)
            {
                return;
            }
            this.cmbVendorName.DataSource = vendors;
            this.cmbVendorName.BackColor = System.Drawing.Color.White;

            this.cmbVendorName.ValueMember = "vendorID";
            this.cmbVendorName.DisplayMember = "vendorName";
            this.cmbVendorName.ColumnHeaders = false;
            this.cmbVendorName.ExtendRightColumn = true;
            this.cmbVendorName.DropDownWidth = 200;

            // Preselects the alphabetically first vendor, so OK passes a vendor name even if the
            // user never opens the list.
            this.cmbVendorName.Text = vendors[0].vendorName;
        }

        List<MainVendor> vendorHandler()
        {
            AgingReportOptions filter = new AgingReportOptions();

            // With no date entered no query runs, and the current list (just cleared by
            // initCmbVendorName) is returned.
            if (this.asOfDate.Text == string.Empty)
                return vendors;
            filter.asOfDate = Convert.ToDateTime(this.asOfDate.Text);
            List<AgingRpt> agingList = apc.readAgingEntries(filter);
            // Keeps only the first row for each vendor name; two rows named "Acme" with different
            // IDs give one entry carrying the first row's ID.
            List<AgingRpt> noDups = agingList
                           .GroupBy(x => x.vendorName)
                           .Select(x => x.First())
                           .ToList();

            MainVendor aVendor = null;
            foreach (AgingRpt aRow in noDups)
            {
                aVendor = new MainVendor();
                // Rows without a vendor ID get the fixed placeholder "-NO_ID-", so every item has
                // a value for the combo's ValueMember.
                if (aRow.vendorId == null)
                {
                    aVendor.vendorID = "-NO_ID-";
                    aVendor.vendorName = aRow.vendorName;
                }
                else
                {
                    aVendor.vendorID = aRow.vendorId;
                    aVendor.vendorName = aRow.vendorName;
                }

                vendors.Add(aVendor);
            }

            return vendors;
        }

        /// <summary>
        /// Returns the pixel width of the widest text in column colName over all rows, measured in
        /// the combo's font, with 20 as the floor. Rows measuring 15 and 120 give 120, and an empty
        /// list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string strVal = string.Empty;
            int maxWidth = 20;
            int strLen = 0;
            // cmb.ListCount - Total rows   
            for (int i = 0; i < cmb.ListCount; i++)
            {
                System.Drawing.Size size = new System.Drawing.Size();
                strVal = cmb.GetItemText(i, colName);
                // Getting width of a string using framework
                size = System.Windows.Forms.TextRenderer.MeasureText(strVal, cmb.Font);
                strLen = size.Width;
                if (strLen > maxWidth)
                {
                    maxWidth = strLen;
                }
            }
            // We will use this width as dropdown width
            return maxWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system's vertical scroll bar width,
        /// so widths of 15 and 120 give 120 plus that width.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string strVal = string.Empty;
            int maxWidth = 20;
            int strLen = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // using framework function rather then defining on our on.
                strVal = cmb.GetItemText(i, colName);
                System.Drawing.Size size = new System.Drawing.Size();
                size = System.Windows.Forms.TextRenderer.MeasureText(strVal, cmb.Font);
                strLen = size.Width;

                if (strLen > maxWidth)
                {
                    maxWidth = strLen;
                }
            }
            return maxWidth + System.Windows.Forms.SystemInformation.VerticalScrollBarWidth;
        }

        void chkBoxDisplaySelectedVendors_Click(object sender, EventArgs e)
        {
            if (chkBoxDisplaySelectedVendors.Checked)
            {
                cmbVendorName.Visible = true;
                // The list is queried again on every check, so it reflects whatever as-of date is
                // entered at that moment.
                initCmbVendorName();
            }
            else
            {
                // btnOk_Click reads the combo's Text as the selected vendor, so clearing it here
                // means no vendor is passed once the box is unchecked.
                this.cmbVendorName.Text = string.Empty;
                cmbVendorName.Visible = false;
            }
        }

        void asOfDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (character 13) moves focus along the chain from date to the three intervals to
            // OK; Handled stops the key's default processing.
            if (e.KeyChar == (char)13) 
            {
                txtAgingInterval1.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Picking a date from the calendar moves straight on to the first interval, just as Enter
        /// does.
        /// </summary>
        void asOfDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            txtAgingInterval1.Focus();
        }

        void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        void txtAgingInterval1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13) 
            {
                txtAgingInterval2.Focus();
                e.Handled = true;
            }
        }

        void txtAgingInterval2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtAgingInterval3.Focus();
                e.Handled = true;
            }
        }

        void txtAgingInterval3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                btnOk.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Wired up in InitializeComponent but does nothing.
        /// </summary>
        void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            btnOk.Focus();
        }

        /// <summary>
        /// Runs the checks in order and stops at the first failure, showing a message, focusing the
        /// offending field and returning false.
        /// </summary>
        bool verifyForm()
        {
            int n;
            if (asOfDate.Text == string.Empty)
            {
                MessageBox.Show("You Must Enter Aging As Of Date.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                asOfDate.Focus();
                return false;
            }
            else if (txtAgingInterval1.Text == string.Empty)
            {
                MessageBox.Show("You Must Enter An Aging Interval.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval1.Focus();
                return false;
            }
            else if (txtAgingInterval2.Text == string.Empty)
            {
                MessageBox.Show("You Must Enter A Second Aging Interval.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval2.Focus();
                return false;
            }
            else if (txtAgingInterval3.Text == string.Empty)
            {
                MessageBox.Show("You Must Enter A Third Aging Interval.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval3.Focus();
                return false;
            }
            else if (!int.TryParse(txtAgingInterval1.Text, out n) || !int.TryParse(txtAgingInterval2.Text, out n) || !int.TryParse(txtAgingInterval3.Text, out n))
            {
                MessageBox.Show("Aging Intervals Must Be Whole Numbers.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval1.Focus();
                return false;
            }
            else if (!(int.Parse(txtAgingInterval1.Text) < int.Parse(txtAgingInterval2.Text)))
            {
                MessageBox.Show("First Aging Interval Value Must Be Smaller Than Second Aging Interval Value.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval1.Focus();
                return false;
            }
            else if (!(int.Parse(txtAgingInterval2.Text) < int.Parse(txtAgingInterval3.Text)))
            {
                MessageBox.Show("Second Aging Interval Value Must Be Smaller Than Third Aging Interval Value.", "AP SYSTEM", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAgingInterval2.Focus();
                return false;
            }

            return true;
        }

        void btnOk_Click(object sender, EventArgs e)
        {
            // Nothing is saved or built unless every field passes verifyForm.
            if (!verifyForm())
                return;

            AgingReportOptions aOption = new AgingReportOptions();

            aOption.asOfDate =  Convert.ToDateTime(asOfDate.Text);
            aOption.interval[0] = int.Parse(txtAgingInterval1.Text);
            aOption.interval[1] = int.Parse(txtAgingInterval2.Text);
            aOption.interval[2] = int.Parse(txtAgingInterval3.Text);

            // Writing the intervals into the shared setup object makes them the defaults that
            // initForm loads next time.
            apSetup.agingInterval1 = int.Parse(txtAgingInterval1.Text) ;
            apSetup.agingInterval2 = int.Parse(txtAgingInterval2.Text) ;
            apSetup.agingInterval3 = int.Parse(txtAgingInterval3.Text);

            // Holds the vendor's display name, not its vendorID, and is empty when the box is
            // unchecked.
            aOption.selectedVendor = cmbVendorName.Text;
            aOption.totalsOnly = chkBoxDisplayTotalsOnly.Checked ? true : false;
            aOption.sortByCustomerName = chkBoxSortByCustomerName.Checked ? true : false;

            // The setup is saved before the report is constructed, so the new intervals are stored
            // even if building the report fails.
            apc.UpdateAPSetup(apSetup);
            rptAging arpt = new rptAging(aOption);
        }
        #endregion

        #region designer
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout and event wiring; the tab order runs date (118), intervals (119 to 121),
        /// OK (122), Cancel (123), matching the Enter-key chain.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAgingReportOptions));
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            this.lblIntervalForAging = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.lblAgingReportOptions = new System.Windows.Forms.Label();
            this.chkBoxSortByCustomerName = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxDisplayTotalsOnly = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxDisplaySelectedVendors = new C1.Win.C1Input.C1CheckBox();
            this.asOfDate = new C1.Win.C1Input.C1DateEdit();
            this.txtAgingInterval1 = new C1.Win.C1Input.C1TextBox();
            this.txtAgingInterval2 = new C1.Win.C1Input.C1TextBox();
            this.txtAgingInterval3 = new C1.Win.C1Input.C1TextBox();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval3)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(32, 45);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(434, 246);
            this.c1InputPanel3.TabIndex = 102;
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Segoe UI", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(87, 232);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(266, 20);
            this.cmbVendorName.TabIndex = 104;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorName_KeyPress);
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // lblIntervalForAging
            // 
            this.lblIntervalForAging.AutoSize = true;
            this.lblIntervalForAging.BackColor = System.Drawing.Color.Transparent;
            this.lblIntervalForAging.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblIntervalForAging.Location = new System.Drawing.Point(62, 93);
            this.lblIntervalForAging.Name = "lblIntervalForAging";
            this.lblIntervalForAging.Size = new System.Drawing.Size(137, 15);
            this.lblIntervalForAging.TabIndex = 112;
            this.lblIntervalForAging.Text = "Interval For Aging:";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.AutoSize = true;
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(62, 65);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(64, 15);
            this.lblAsOfDate.TabIndex = 113;
            this.lblAsOfDate.Text = "As Of Date:";
            // 
            // lblAgingReportOptions
            // 
            this.lblAgingReportOptions.AutoSize = true;
            this.lblAgingReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblAgingReportOptions.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAgingReportOptions.Location = new System.Drawing.Point(43, 34);
            this.lblAgingReportOptions.Name = "lblAgingReportOptions";
            this.lblAgingReportOptions.Size = new System.Drawing.Size(123, 15);
            this.lblAgingReportOptions.TabIndex = 114;
            this.lblAgingReportOptions.Text = "Aging Report Options";
            // 
            // chkBoxSortByCustomerName
            // 
            this.chkBoxSortByCustomerName.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSortByCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSortByCustomerName.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSortByCustomerName.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSortByCustomerName.Location = new System.Drawing.Point(66, 121);
            this.chkBoxSortByCustomerName.Name = "chkBoxSortByCustomerName";
            this.chkBoxSortByCustomerName.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSortByCustomerName.Size = new System.Drawing.Size(243, 31);
            this.chkBoxSortByCustomerName.TabIndex = 115;
            this.chkBoxSortByCustomerName.Text = "Sort By Customer Name";
            this.chkBoxSortByCustomerName.UseVisualStyleBackColor = true;
            this.chkBoxSortByCustomerName.Value = null;
            this.chkBoxSortByCustomerName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxDisplayTotalsOnly
            // 
            this.chkBoxDisplayTotalsOnly.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxDisplayTotalsOnly.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxDisplayTotalsOnly.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplayTotalsOnly.ForeColor = System.Drawing.Color.Black;
            this.chkBoxDisplayTotalsOnly.Location = new System.Drawing.Point(66, 158);
            this.chkBoxDisplayTotalsOnly.Name = "chkBoxDisplayTotalsOnly";
            this.chkBoxDisplayTotalsOnly.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxDisplayTotalsOnly.Size = new System.Drawing.Size(243, 31);
            this.chkBoxDisplayTotalsOnly.TabIndex = 116;
            this.chkBoxDisplayTotalsOnly.Text = "Display Totals Only";
            this.chkBoxDisplayTotalsOnly.UseVisualStyleBackColor = true;
            this.chkBoxDisplayTotalsOnly.Value = null;
            this.chkBoxDisplayTotalsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxDisplaySelectedVendors
            // 
            this.chkBoxDisplaySelectedVendors.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxDisplaySelectedVendors.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxDisplaySelectedVendors.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplaySelectedVendors.ForeColor = System.Drawing.Color.Black;
            this.chkBoxDisplaySelectedVendors.Location = new System.Drawing.Point(66, 195);
            this.chkBoxDisplaySelectedVendors.Name = "chkBoxDisplaySelectedVendors";
            this.chkBoxDisplaySelectedVendors.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxDisplaySelectedVendors.Size = new System.Drawing.Size(288, 31);
            this.chkBoxDisplaySelectedVendors.TabIndex = 117;
            this.chkBoxDisplaySelectedVendors.Text = "Display Selected Vendor";
            this.chkBoxDisplaySelectedVendors.UseVisualStyleBackColor = true;
            this.chkBoxDisplaySelectedVendors.Value = null;
            this.chkBoxDisplaySelectedVendors.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxDisplaySelectedVendors.Click += new System.EventHandler(this.chkBoxDisplaySelectedVendors_Click);
            // 
            // asOfDate
            // 
            this.asOfDate.AutoSize = false;
            this.asOfDate.BackColor = System.Drawing.Color.White;
            this.asOfDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.asOfDate.Calendar.Font = new System.Drawing.Font("Segoe UI", 8F);
            this.asOfDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.asOfDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.asOfDate.DisplayFormat.EmptyAsNull = true;
            this.asOfDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.asOfDate.EditFormat.EmptyAsNull = true;
            this.asOfDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.asOfDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.asOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.Location = new System.Drawing.Point(211, 66);
            this.asOfDate.Name = "asOfDate";
            this.asOfDate.Size = new System.Drawing.Size(124, 20);
            this.asOfDate.TabIndex = 118;
            this.asOfDate.Tag = null;
            this.asOfDate.Value = new System.DateTime(((long)(0)));
            this.asOfDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.asOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.asOfDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.asOfDate_DropDownClosed);
            this.asOfDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.asOfDate_KeyPress);
            // 
            // txtAgingInterval1
            // 
            this.txtAgingInterval1.AutoSize = false;
            this.txtAgingInterval1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAgingInterval1.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAgingInterval1.Location = new System.Drawing.Point(211, 94);
            this.txtAgingInterval1.Name = "txtAgingInterval1";
            this.txtAgingInterval1.Size = new System.Drawing.Size(50, 20);
            this.txtAgingInterval1.TabIndex = 119;
            this.txtAgingInterval1.Tag = null;
            this.txtAgingInterval1.TextDetached = true;
            this.txtAgingInterval1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAgingInterval1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAgingInterval1_KeyPress);
            // 
            // txtAgingInterval2
            // 
            this.txtAgingInterval2.AutoSize = false;
            this.txtAgingInterval2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAgingInterval2.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAgingInterval2.Location = new System.Drawing.Point(267, 94);
            this.txtAgingInterval2.Name = "txtAgingInterval2";
            this.txtAgingInterval2.Size = new System.Drawing.Size(50, 20);
            this.txtAgingInterval2.TabIndex = 120;
            this.txtAgingInterval2.Tag = null;
            this.txtAgingInterval2.TextDetached = true;
            this.txtAgingInterval2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAgingInterval2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAgingInterval2_KeyPress);
            // 
            // txtAgingInterval3
            // 
            this.txtAgingInterval3.AutoSize = false;
            this.txtAgingInterval3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAgingInterval3.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAgingInterval3.Location = new System.Drawing.Point(323, 94);
            this.txtAgingInterval3.Name = "txtAgingInterval3";
            this.txtAgingInterval3.Size = new System.Drawing.Size(50, 20);
            this.txtAgingInterval3.TabIndex = 121;
            this.txtAgingInterval3.Tag = null;
            this.txtAgingInterval3.TextDetached = true;
            this.txtAgingInterval3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAgingInterval3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAgingInterval3_KeyPress);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(352, 306);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 123;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(222, 306);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 122;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // frmAgingReportOptions
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(498, 368);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.txtAgingInterval3);
            this.Controls.Add(this.txtAgingInterval2);
            this.Controls.Add(this.txtAgingInterval1);
            this.Controls.Add(this.asOfDate);
            this.Controls.Add(this.chkBoxDisplaySelectedVendors);
            this.Controls.Add(this.chkBoxDisplayTotalsOnly);
            this.Controls.Add(this.chkBoxSortByCustomerName);
            this.Controls.Add(this.lblAgingReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.lblIntervalForAging);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAgingReportOptions";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Aging Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAgingInterval3)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
