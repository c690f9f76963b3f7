/*
 * Collects tax year, quarter, state and return type, then opens the next screen based on the
 * return type. The static frmYearPtr is how later screens find this form to show it again. Quarter
 * and state reach only the employer-return screen; both 1099 screens get just the year as text.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// First step of every return: tax year, quarter, state and the return to file. Next opens
    /// the transmitter screen of that return and hides this one; the next screens show it again
    /// on Previous through frmYearPtr.
    /// </summary>
    public class frmYear : Form
    {
        public static Form frmYearPtr;

        /// <summary>
        /// Returns this screen offers, shown by their names, with the report type each hands on.
        /// </summary>
        private static readonly KeyValuePair<string, string>[] reports =
        {
            new KeyValuePair<string, string>("941 - Employer's quarterly federal tax return", Constants.ReportType.FORM_941),
            new KeyValuePair<string, string>("940 - Employer's annual federal unemployment (FUTA) return", Constants.ReportType.FORM_940),
            new KeyValuePair<string, string>("943 - Employer's annual federal tax return for agricultural employees", Constants.ReportType.FORM_943),
            new KeyValuePair<string, string>("California DE9 - Quarterly contribution and wage report", Constants.ReportType.FORM_DE9),
            new KeyValuePair<string, string>("California DE7 - Annual reconciliation return", Constants.ReportType.FORM_DE7),
            new KeyValuePair<string, string>("1098/1099 - Original information returns", REPORT_1099),
            new KeyValuePair<string, string>("1099 - Corrected information return", REPORT_1099_CORRECTED)
        };
        /// <summary>
        /// Report values for the two 1099 entries; the array initializer above can use them before
        /// these lines because constants are fixed at compile time.
        /// </summary>
        private const string REPORT_1099 = "1099";
        private const string REPORT_1099_CORRECTED = "1099C";

        private Label label1;
        private Label label2;
        private Label label3;
        private Label label4;
        private ComboBox cmbYear;
        private ComboBox cmbQuarter;
        private TextBox txtState;
        private ComboBox cmbReport;
        private Button btnNext;
        private Button btnCancel;

        public frmYear()
        {
            InitializeComponent();
            frmYearPtr = this;
            // Lists six years, the current one first, then back five; index 1 selects last year.
            for (int year = DateTime.Today.Year; year > DateTime.Today.Year - 6; year--)
                cmbYear.Items.Add(year.ToString());
            cmbYear.SelectedIndex = 1;
            cmbQuarter.Items.AddRange(new object[] { "1", "2", "3", "4" });
            // Selects the quarter that last ended: January gives (1+8)/3%4 = 3, i.e. "4" of the
            // year before; April gives 12/3%4 = 0, i.e. "1"; December gives 20/3%4 = 2, i.e. "3".
            cmbQuarter.SelectedIndex = (DateTime.Today.Month + 8) / 3 % 4;
            foreach (KeyValuePair<string, string> report in reports)
                cmbReport.Items.Add(report.Key);
            // Entries are added in the order of reports, so the combo's index is also an index
            // into that array, as Next relies on.
            cmbReport.SelectedIndex = 0;
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            int year;
            // The year combo accepts typed text, so it is checked here: "25" or "abc" is refused,
            // and any whole number from 1900 up is accepted.
            if (!int.TryParse(cmbYear.Text, out year) || year < 1900)
            {
                MessageBox.Show("Please enter a four digit tax year.");
                cmbYear.Focus();
                return;
            }
            string state = txtState.Text.Trim().ToUpper();
            string report = reports[cmbReport.SelectedIndex].Value;
            Form next;
            if (report == REPORT_1099)
                next = new frm1099Transmitter(year.ToString());
            else if (report == REPORT_1099_CORRECTED)
                next = new Transmitter1099_Corrected(year.ToString());
            else
                next = new frmTransmitter(cmbQuarter.Text, year.ToString(), state, report);
            next.Show();
            // Sets the pointer again in case another frmYear has been built since and replaced it,
            // so later screens return to the form being hidden.
            frmYearPtr = this;
            Hide();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.cmbYear = new ComboBox();
            this.cmbQuarter = new ComboBox();
            this.txtState = new TextBox();
            this.cmbReport = new ComboBox();
            this.btnNext = new Button();
            this.btnCancel = new Button();
            this.SuspendLayout();
            this.label1.Location = new System.Drawing.Point(20, 23);
            this.label1.Size = new System.Drawing.Size(90, 20);
            this.label1.Text = "Tax Year:";
            this.cmbYear.Location = new System.Drawing.Point(120, 20);
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.Size = new System.Drawing.Size(90, 21);
            this.label2.Location = new System.Drawing.Point(20, 53);
            this.label2.Size = new System.Drawing.Size(90, 20);
            this.label2.Text = "Quarter:";
            this.cmbQuarter.DropDownStyle = ComboBoxStyle.DropDownList;
            this.cmbQuarter.Location = new System.Drawing.Point(120, 50);
            this.cmbQuarter.Name = "cmbQuarter";
            this.cmbQuarter.Size = new System.Drawing.Size(90, 21);
            this.label3.Location = new System.Drawing.Point(20, 83);
            this.label3.Size = new System.Drawing.Size(90, 20);
            this.label3.Text = "State:";
            this.txtState.CharacterCasing = CharacterCasing.Upper;
            this.txtState.Location = new System.Drawing.Point(120, 80);
            this.txtState.MaxLength = 2;
            this.txtState.Name = "txtState";
            this.txtState.Size = new System.Drawing.Size(40, 20);
            this.txtState.Text = "CA";
            this.label4.Location = new System.Drawing.Point(20, 113);
            this.label4.Size = new System.Drawing.Size(90, 20);
            this.label4.Text = "Return:";
            this.cmbReport.DropDownStyle = ComboBoxStyle.DropDownList;
            this.cmbReport.Location = new System.Drawing.Point(120, 110);
            this.cmbReport.Name = "cmbReport";
            this.cmbReport.Size = new System.Drawing.Size(420, 21);
            this.btnNext.Location = new System.Drawing.Point(360, 160);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(85, 27);
            this.btnNext.Text = "Next";
            this.btnNext.Click += new EventHandler(this.btnNext_Click);
            this.btnCancel.Location = new System.Drawing.Point(455, 160);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(85, 27);
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            this.AcceptButton = this.btnNext;
            this.ClientSize = new System.Drawing.Size(565, 205);
            this.Controls.AddRange(new Control[] { this.label1, this.cmbYear, this.label2, this.cmbQuarter, this.label3, this.txtState,
                this.label4, this.cmbReport, this.btnNext, this.btnCancel });
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.Name = "frmYear";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Tax Year";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
