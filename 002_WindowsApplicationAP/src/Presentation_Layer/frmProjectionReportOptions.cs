/*
 * Collects options for a projection report in a Windows Forms dialog: an as-of date, three
 * ascending intervals, and flags for totals only, sort order and a single vendor. On construction
 * it loads the setup record through the controller and fills the interval boxes from it. Ticking
 * the vendor box fills a combo with vendors found in projection entries for the chosen date. OK
 * validates the fields, writes the intervals back into the setup record, saves it, and builds the
 * report from the collected options.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using WindowsApplication_AP.Business_Layer;
using System.Collections.Generic;
using System.Linq;

namespace WindowsApplication_AP.Presentation_Layer
{
	public class frmProjectionReportOptions : C1RibbonForm
	{
		private IContainer components = null;

		private C1.Win.C1Input.C1Button btnCancel;

		private C1.Win.C1Input.C1Button btnOk;

		private C1.Win.C1Input.C1TextBox txtProjectionInterval3;

		private C1.Win.C1Input.C1TextBox txtProjectionInterval2;

		private C1.Win.C1Input.C1TextBox txtProjectionInterval1;

		private C1.Win.C1Input.C1DateEdit asOfDate;

		private C1.Win.C1Input.C1CheckBox chkBoxDisplaySelectedVendors;

		private C1.Win.C1Input.C1CheckBox chkBoxDisplayTotalsOnly;

		private C1.Win.C1Input.C1CheckBox chkBoxSortByCustomerName;

		private Label lblProjectionReportOptions;

		private Label lblAsOfDate;

		private Label lblIntervalForProjection;

		private C1.Win.C1List.C1Combo cmbVendorName;

		private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;

		/// <summary>
		/// Shared by every data call: it reads and saves the setup record and reads the projection
		/// entries used for the vendor list.
		/// </summary>
		private APController apc = new APController();

		/// <summary>
		/// Loaded in initForm, then changed and saved by btnOk_Click, so initForm must have run
		/// before OK is pressed.
		/// </summary>
		private APSetup apSetup = null;

		/// <summary>
		/// vendorHandler appends to this list and returns it rather than building a new one.
		/// </summary>
		private List<MainVendor> vendors = null;

		public frmProjectionReportOptions()
		{
			InitializeComponent();
			// Runs after InitializeComponent because it writes into controls that only exist once
			// that call has created them.
			initForm();
		}
		public void initForm()
		{
			apSetup = apc.populateAPSetup();
			vendors = new List<MainVendor>();
			asOfDate.Value = DateTime.Today;
			txtProjectionInterval1.Text = apSetup.projectionInterval1.ToString();
			txtProjectionInterval2.Text = apSetup.projectionInterval2.ToString();
			txtProjectionInterval3.Text = apSetup.projectionInterval3.ToString();
			cmbVendorName.Visible = false;
			asOfDate.Select();
		}
		private void initCmbVendorName()
		{
			// Clearing first matters because vendorHandler adds to this same list; without it,
			// each tick of the vendor box would repeat every vendor.
			vendors.Clear();
			vendors = vendorHandler();
			vendors = vendors.OrderBy(i => i.vendorName).ToList();
			// With no vendors the combo is left unbound and its text unchanged.
			if (vendors.Count == 0) { return; }
			cmbVendorName.DataSource = vendors;
			cmbVendorName.BackColor = Color.White;
			cmbVendorName.ValueMember = "vendorID";
			cmbVendorName.DisplayMember = "vendorName";
			cmbVendorName.ColumnHeaders = false;
			cmbVendorName.ExtendRightColumn = true;
			cmbVendorName.DropDownWidth = 200;
			cmbVendorName.Text = vendors[0].vendorName;
		}
		private List<MainVendor> vendorHandler()
		{
			AgingReportOptions ro = new AgingReportOptions();
			// With no date the just-cleared list comes back, so the combo stays empty.
			if (asOfDate.Text == string.Empty) { return vendors; }
			ro.asOfDate = Convert.ToDateTime(asOfDate.Text);
			List<AgingRpt> rows = apc.readProjectionEntries(ro);
			// Keeps the first row per vendor name, so rows with one name but two ids collapse to
			// one entry. For example, "Acme" with id 5 and "Acme" with id 7 keep only id 5 if it
			// came first.
			List<AgingRpt> gvendors = rows.GroupBy(x => x.vendorName).Select(x => x.First()).ToList();
			MainVendor v = null;
			foreach (AgingRpt g in gvendors)
			{
				v = new MainVendor();
				// A row without an id gets "0", so every combo entry has a string value.
				if (g.vendorId == null)
				{
					v.vendorID = "0";
					v.vendorName = g.vendorName;
				}
				else
				{
					v.vendorID = g.vendorId;
					v.vendorName = g.vendorName;
				}
				vendors.Add(v);
			}
			return vendors;
		}
		private void chkBoxDisplaySelectedVendors_Click(object sender, EventArgs e)
		{
			if (chkBoxDisplaySelectedVendors.Checked)
			{
				cmbVendorName.Visible = true;
				initCmbVendorName();
			}
			else
			{
				// btnOk_Click passes this text as the selected vendor, so clearing it means no
				// vendor is chosen.
				cmbVendorName.Text = string.Empty;
				cmbVendorName.Visible = false;
			}
		}
		private void asOfDate_KeyPress(object sender, KeyPressEventArgs e)
		{
			// KeyChar 13 is Enter. Marking it handled stops the control from acting on it, so the
			// key only moves focus.
			if (e.KeyChar == 13)
			{
				txtProjectionInterval1.Focus();
				e.Handled = true;
			}
		}
		private void asOfDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
		{
			txtProjectionInterval1.Focus();
		}
		private void btnCancel_Click(object sender, EventArgs e)
		{
			this.Close();
		}
		private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
		{
		}
		private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
		{
			btnOk.Focus();
		}
		private bool verifyForm()
		{
			if (asOfDate.Text == string.Empty)
			{
				MessageBox.Show("The as of date is required", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				asOfDate.Focus();
				return false;
			}
			if (txtProjectionInterval1.Text == string.Empty)
			{
				MessageBox.Show("Interval #1 must have a value", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval1.Focus();
				return false;
			}
			if (txtProjectionInterval2.Text == string.Empty)
			{
				MessageBox.Show("Interval #2 must have a value", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval2.Focus();
				return false;
			}
			if (txtProjectionInterval3.Text == string.Empty)
			{
				MessageBox.Show("Interval #3 must have a value", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval3.Focus();
				return false;
			}
			int n;
			// n is discarded. Each check only proves its box holds a whole number, and the first
			// failure stops the rest because || short-circuits.
			if (!int.TryParse(txtProjectionInterval1.Text, out n) || !int.TryParse(txtProjectionInterval2.Text, out n) || !int.TryParse(txtProjectionInterval3.Text, out n))
			{
				MessageBox.Show("Intervals must be whole numbers", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval1.Focus();
				return false;
			}
			// Checked only after all three boxes hold whole numbers, and the checks are made one
			// pair at a time, so values like 30, 60, 90 pass while 30, 30, 90 stops here.
			if (int.Parse(txtProjectionInterval1.Text) >= int.Parse(txtProjectionInterval2.Text))
			{
				MessageBox.Show("Interval #1 must have a value smaller than interval #2", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval1.Focus();
				return false;
			}
			if (int.Parse(txtProjectionInterval2.Text) >= int.Parse(txtProjectionInterval3.Text))
			{
				MessageBox.Show("Interval #2 must have a value smaller than interval #3", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
				txtProjectionInterval2.Focus();
				return false;
			}
			return true;
		}
		private void btnOk_Click(object sender, EventArgs e)
		{
			// Every Parse call below relies on verifyForm having confirmed that all four fields
			// are filled and that the intervals are whole numbers.
			if (verifyForm() == false) { return; }
			AgingReportOptions ro = new AgingReportOptions();
			ro.asOfDate = Convert.ToDateTime(asOfDate.Text);
			ro.interval[0] = int.Parse(txtProjectionInterval1.Text);
			ro.interval[1] = int.Parse(txtProjectionInterval2.Text);
			ro.interval[2] = int.Parse(txtProjectionInterval3.Text);
			// Copying the intervals into the setup record and saving it makes them the defaults
			// that initForm shows the next time the form opens.
			apSetup.projectionInterval1 = int.Parse(txtProjectionInterval1.Text);
			apSetup.projectionInterval2 = int.Parse(txtProjectionInterval2.Text);
			apSetup.projectionInterval3 = int.Parse(txtProjectionInterval3.Text);
			// The report gets the vendor's display name, not its id.
			ro.selectedVendor = cmbVendorName.Text;
			// The ternaries just copy each Checked value.
			ro.totalsOnly = chkBoxDisplayTotalsOnly.Checked ? true : false;
			ro.sortByCustomerName = chkBoxSortByCustomerName.Checked ? true : false;
			apc.UpdateAPSetup(apSetup);
			// print projection report
			rptProjection rpt = new rptProjection(ro);
		}
		private void txtProjectionInterval1_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == 13)
			{
				txtProjectionInterval2.Focus();
				e.Handled = true;
			}
		}
		private void txtProjectionInterval2_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == 13)
			{
				txtProjectionInterval3.Focus();
				e.Handled = true;
			}
		}
		private void txtProjectionInterval3_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == 13)
			{
				btnOk.Focus();
				e.Handled = true;
			}
		}
		protected override void Dispose(bool disposing)
		{
			// components is only disposed when disposing is true and the field was set.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		/// <summary>
		/// Creates and places every control and wires its events. BeginInit/EndInit and
		/// SuspendLayout/ResumeLayout bracket the property setting. The date set here is replaced
		/// with today by initForm.
		/// </summary>
		private void InitializeComponent()
		{
			ComponentResourceManager resources = new ComponentResourceManager(typeof(frmProjectionReportOptions));
			btnCancel = new C1.Win.C1Input.C1Button();
			btnOk = new C1.Win.C1Input.C1Button();
			txtProjectionInterval3 = new C1.Win.C1Input.C1TextBox();
			txtProjectionInterval2 = new C1.Win.C1Input.C1TextBox();
			txtProjectionInterval1 = new C1.Win.C1Input.C1TextBox();
			asOfDate = new C1.Win.C1Input.C1DateEdit();
			chkBoxDisplaySelectedVendors = new C1.Win.C1Input.C1CheckBox();
			chkBoxDisplayTotalsOnly = new C1.Win.C1Input.C1CheckBox();
			chkBoxSortByCustomerName = new C1.Win.C1Input.C1CheckBox();
			lblProjectionReportOptions = new Label();
			lblAsOfDate = new Label();
			lblIntervalForProjection = new Label();
			cmbVendorName = new C1.Win.C1List.C1Combo();
			c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
			((ISupportInitialize)txtProjectionInterval3).BeginInit();
			((ISupportInitialize)txtProjectionInterval2).BeginInit();
			((ISupportInitialize)txtProjectionInterval1).BeginInit();
			((ISupportInitialize)asOfDate).BeginInit();
			((ISupportInitialize)cmbVendorName).BeginInit();
			((ISupportInitialize)c1InputPanel3).BeginInit();
			this.SuspendLayout();
			// btnCancel
			btnCancel.BackColor = Color.Transparent;
			btnCancel.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			btnCancel.Location = new Point(352, 303);
			btnCancel.Name = "btnCancel";
			btnCancel.Size = new Size(110, 35);
			btnCancel.TabIndex = 137;
			btnCancel.Text = "";
			btnCancel.UseVisualStyleBackColor = true;
			btnCancel.Click += new EventHandler(btnCancel_Click);
			// btnOk
			btnOk.BackColor = Color.Transparent;
			btnOk.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			btnOk.Location = new Point(222, 303);
			btnOk.Name = "btnOk";
			btnOk.Size = new Size(110, 35);
			btnOk.TabIndex = 136;
			btnOk.Text = "";
			btnOk.UseVisualStyleBackColor = true;
			btnOk.Click += new EventHandler(btnOk_Click);
			// txtProjectionInterval3
			txtProjectionInterval3.AutoSize = false;
			txtProjectionInterval3.BorderStyle = BorderStyle.FixedSingle;
			txtProjectionInterval3.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			txtProjectionInterval3.Location = new Point(323, 91);
			txtProjectionInterval3.Name = "txtProjectionInterval3";
			txtProjectionInterval3.Size = new Size(50, 20);
			txtProjectionInterval3.TabIndex = 135;
			txtProjectionInterval3.Tag = null;
			txtProjectionInterval3.TextDetached = true;
			txtProjectionInterval3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			txtProjectionInterval3.KeyPress += new KeyPressEventHandler(txtProjectionInterval3_KeyPress);
			// txtProjectionInterval2
			txtProjectionInterval2.AutoSize = false;
			txtProjectionInterval2.BorderStyle = BorderStyle.FixedSingle;
			txtProjectionInterval2.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			txtProjectionInterval2.Location = new Point(267, 91);
			txtProjectionInterval2.Name = "txtProjectionInterval2";
			txtProjectionInterval2.Size = new Size(50, 20);
			txtProjectionInterval2.TabIndex = 134;
			txtProjectionInterval2.Tag = null;
			txtProjectionInterval2.TextDetached = true;
			txtProjectionInterval2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			txtProjectionInterval2.KeyPress += new KeyPressEventHandler(txtProjectionInterval2_KeyPress);
			// txtProjectionInterval1
			txtProjectionInterval1.AutoSize = false;
			txtProjectionInterval1.BorderStyle = BorderStyle.FixedSingle;
			txtProjectionInterval1.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			txtProjectionInterval1.Location = new Point(211, 91);
			txtProjectionInterval1.Name = "txtProjectionInterval1";
			txtProjectionInterval1.Size = new Size(50, 20);
			txtProjectionInterval1.TabIndex = 133;
			txtProjectionInterval1.Tag = null;
			txtProjectionInterval1.TextDetached = true;
			txtProjectionInterval1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			txtProjectionInterval1.KeyPress += new KeyPressEventHandler(txtProjectionInterval1_KeyPress);
			// asOfDate
			asOfDate.AutoSize = false;
			asOfDate.BackColor = Color.White;
			asOfDate.BorderStyle = BorderStyle.FixedSingle;
			asOfDate.Calendar.Font = new Font(FontFamily.GenericSansSerif, 8f);
			asOfDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			asOfDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			asOfDate.DisplayFormat.EmptyAsNull = true;
			asOfDate.DisplayFormat.FormatType = FormatTypeEnum.ShortDate;
			asOfDate.DisplayFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
			asOfDate.EditFormat.EmptyAsNull = true;
			asOfDate.EditFormat.FormatType = FormatTypeEnum.ShortDate;
			asOfDate.EditFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
			asOfDate.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			asOfDate.FormatType = FormatTypeEnum.ShortDate;
			asOfDate.Location = new Point(211, 63);
			asOfDate.Name = "asOfDate";
			asOfDate.Size = new Size(124, 20);
			asOfDate.TabIndex = 132;
			asOfDate.Tag = null;
			asOfDate.Value = new DateTime(0L);
			asOfDate.VisibleButtons = DropDownControlButtonFlags.DropDown;
			asOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			asOfDate.DropDownClosed += new DropDownClosedEventHandler(asOfDate_DropDownClosed);
			asOfDate.KeyPress += new KeyPressEventHandler(asOfDate_KeyPress);
			// chkBoxDisplaySelectedVendors
			chkBoxDisplaySelectedVendors.BackColor = Color.Transparent;
			chkBoxDisplaySelectedVendors.BorderStyle = BorderStyle.None;
			chkBoxDisplaySelectedVendors.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			chkBoxDisplaySelectedVendors.ForeColor = Color.Black;
			chkBoxDisplaySelectedVendors.Location = new Point(66, 192);
			chkBoxDisplaySelectedVendors.Name = "chkBoxDisplaySelectedVendors";
			chkBoxDisplaySelectedVendors.Padding = new Padding(1);
			chkBoxDisplaySelectedVendors.Size = new Size(288, 31);
			chkBoxDisplaySelectedVendors.TabIndex = 131;
			chkBoxDisplaySelectedVendors.Text = "";
			chkBoxDisplaySelectedVendors.UseVisualStyleBackColor = true;
			chkBoxDisplaySelectedVendors.Value = null;
			chkBoxDisplaySelectedVendors.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			chkBoxDisplaySelectedVendors.Click += new EventHandler(chkBoxDisplaySelectedVendors_Click);
			// chkBoxDisplayTotalsOnly
			chkBoxDisplayTotalsOnly.BackColor = Color.Transparent;
			chkBoxDisplayTotalsOnly.BorderStyle = BorderStyle.None;
			chkBoxDisplayTotalsOnly.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			chkBoxDisplayTotalsOnly.ForeColor = Color.Black;
			chkBoxDisplayTotalsOnly.Location = new Point(66, 155);
			chkBoxDisplayTotalsOnly.Name = "chkBoxDisplayTotalsOnly";
			chkBoxDisplayTotalsOnly.Padding = new Padding(1);
			chkBoxDisplayTotalsOnly.Size = new Size(243, 31);
			chkBoxDisplayTotalsOnly.TabIndex = 130;
			chkBoxDisplayTotalsOnly.Text = "";
			chkBoxDisplayTotalsOnly.UseVisualStyleBackColor = true;
			chkBoxDisplayTotalsOnly.Value = null;
			chkBoxDisplayTotalsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// chkBoxSortByCustomerName
			chkBoxSortByCustomerName.BackColor = Color.Transparent;
			chkBoxSortByCustomerName.BorderStyle = BorderStyle.None;
			chkBoxSortByCustomerName.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			chkBoxSortByCustomerName.ForeColor = Color.Black;
			chkBoxSortByCustomerName.Location = new Point(66, 118);
			chkBoxSortByCustomerName.Name = "chkBoxSortByCustomerName";
			chkBoxSortByCustomerName.Padding = new Padding(1);
			chkBoxSortByCustomerName.Size = new Size(243, 31);
			chkBoxSortByCustomerName.TabIndex = 129;
			chkBoxSortByCustomerName.Text = "";
			chkBoxSortByCustomerName.UseVisualStyleBackColor = true;
			chkBoxSortByCustomerName.Value = null;
			chkBoxSortByCustomerName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// lblProjectionReportOptions
			lblProjectionReportOptions.AutoSize = false;
			lblProjectionReportOptions.BackColor = Color.Transparent;
			lblProjectionReportOptions.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblProjectionReportOptions.Location = new Point(43, 31);
			lblProjectionReportOptions.Name = "lblProjectionReportOptions";
			lblProjectionReportOptions.Size = new Size(147, 15);
			lblProjectionReportOptions.TabIndex = 128;
			lblProjectionReportOptions.Text = "";
			// lblAsOfDate
			lblAsOfDate.AutoSize = false;
			lblAsOfDate.BackColor = Color.Transparent;
			lblAsOfDate.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblAsOfDate.Location = new Point(62, 62);
			lblAsOfDate.Name = "lblAsOfDate";
			lblAsOfDate.Size = new Size(64, 15);
			lblAsOfDate.TabIndex = 127;
			lblAsOfDate.Text = "";
			// lblIntervalForProjection
			lblIntervalForProjection.AutoSize = false;
			lblIntervalForProjection.BackColor = Color.Transparent;
			lblIntervalForProjection.Font = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblIntervalForProjection.Location = new Point(62, 90);
			lblIntervalForProjection.Name = "lblIntervalForProjection";
			lblIntervalForProjection.Size = new Size(161, 15);
			lblIntervalForProjection.TabIndex = 126;
			lblIntervalForProjection.Text = "";
			// cmbVendorName
			cmbVendorName.AddItemSeparator = ';';
			cmbVendorName.AutoCompletion = true;
			cmbVendorName.AutoSize = false;
			cmbVendorName.BorderStyle = BorderStyle.FixedSingle;
			cmbVendorName.Caption = "";
			cmbVendorName.CharacterCasing = CharacterCasing.Normal;
			cmbVendorName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
			cmbVendorName.ContentHeight = 16;
			cmbVendorName.DeadAreaBackColor = Color.Empty;
			cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
			cmbVendorName.EditorBackColor = Color.White;
			cmbVendorName.EditorFont = new Font(FontFamily.GenericSansSerif, 8f, FontStyle.Regular, GraphicsUnit.Point, 0);
			cmbVendorName.EditorForeColor = SystemColors.WindowText;
			cmbVendorName.Images.Add((Image)resources.GetObject("cmbVendorName.Images"));
			cmbVendorName.Location = new Point(87, 229);
			cmbVendorName.MatchEntryTimeout = 2000L;
			cmbVendorName.MaxDropDownItems = 10;
			cmbVendorName.MaxLength = 32767;
			cmbVendorName.MouseCursor = Cursors.Default;
			cmbVendorName.Name = "cmbVendorName";
			cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
			cmbVendorName.RowSubDividerColor = Color.DarkGray;
			cmbVendorName.Size = new Size(266, 20);
			cmbVendorName.TabIndex = 125;
			cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
			cmbVendorName.SelectionChangeCommitted += new EventHandler(cmbVendorName_SelectionChangeCommitted);
			cmbVendorName.KeyPress += new KeyPressEventHandler(cmbVendorName_KeyPress);
			cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
			// c1InputPanel3
			c1InputPanel3.BorderColor = Color.Gainsboro;
			c1InputPanel3.BorderThickness = 1;
			c1InputPanel3.Font = new Font(FontFamily.GenericSansSerif, 9f);
			c1InputPanel3.Location = new Point(32, 42);
			c1InputPanel3.Name = "c1InputPanel3";
			c1InputPanel3.Size = new Size(434, 246);
			c1InputPanel3.TabIndex = 124;
			// frmProjectionReportOptions
			this.AutoScaleMode = AutoScaleMode.None;
			this.ClientSize = new Size(498, 368);
			this.Controls.Add(btnCancel);
			this.Controls.Add(btnOk);
			this.Controls.Add(txtProjectionInterval3);
			this.Controls.Add(txtProjectionInterval2);
			this.Controls.Add(txtProjectionInterval1);
			this.Controls.Add(asOfDate);
			this.Controls.Add(chkBoxDisplaySelectedVendors);
			this.Controls.Add(chkBoxDisplayTotalsOnly);
			this.Controls.Add(chkBoxSortByCustomerName);
			this.Controls.Add(lblProjectionReportOptions);
			this.Controls.Add(lblAsOfDate);
			this.Controls.Add(lblIntervalForProjection);
			this.Controls.Add(cmbVendorName);
			this.Controls.Add(c1InputPanel3);
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmProjectionReportOptions";
			this.ShowIcon = false;
			this.ShowInTaskbar = false;
			this.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "";
			((ISupportInitialize)txtProjectionInterval3).EndInit();
			((ISupportInitialize)txtProjectionInterval2).EndInit();
			((ISupportInitialize)txtProjectionInterval1).EndInit();
			((ISupportInitialize)asOfDate).EndInit();
			((ISupportInitialize)cmbVendorName).EndInit();
			((ISupportInitialize)c1InputPanel3).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
	}
}
