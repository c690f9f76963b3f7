/*
 * Runs the final step of a return. The constructor used records either an employer return
 * (transmitter id, employer list, quarter, year, state, report type) or a corrected 1099
 * (transmitter, issuer, corrected entry, key). Process picks the matching builder, whose
 * composeXML fills the included names and the bundle path through ref arguments and returns the
 * errors; all three are written to txtResult. Previous and Close close this form first and then
 * show an earlier screen through its static pointer.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Last step of a return: Process builds the e-file bundle and lists the employers or payers
    /// it holds, the validation errors and the bundle's path. It serves the employer returns
    /// (941, 940, 943, DE9, DE7) handed on by frmTransmitter and the corrected 1099 handed on by
    /// Transmitter1099_Corrected or PrevRecipientFrm.
    /// </summary>
    public class frmProcessing : Form
    {
        /// <summary>
        /// Only a mode equal to this value sends Process down the corrected-1099 path; any other
        /// mode, including the default "", goes to builderFor.
        /// </summary>
        public const string MODE_CORRECTED_1099 = "Corrected1099Frm";

        /// <summary>
        /// Apart from m_Year, which both constructors set, the fields down to m_NameControl are set
        /// only by the employer constructor and stay null in the corrected-1099 form.
        /// </summary>
        private string m_TransmitterID;
        private List<string> m_EmployerList;
        private string m_Qtr;
        private string m_Year;
        private string m_State;
        private string m_ReportType;
        private PreparerInfo m_Preparer;
        private string m_NameControl;

        /// <summary>
        /// Set only by the corrected-1099 constructor.
        /// </summary>
        private TransmitterInfo m_Transmitter;
        private IssuerData m_Issuer;
        private CorrectedEntryGrid m_CorrectedEntry;
        private string m_TransmitterKey;
        private string m_Mode = "";

        private Label lblReturn;
        private TextBox txtResult;
        private Button btnProcess;
        private Button btnPrevious;
        private Button btnClose;

        /// <summary>
        /// An employer return. The list is read when Process is pressed, so rows the caller adds
        /// after this constructor are included.
        /// </summary>
        internal frmProcessing(string strTransmitterID, List<string> lstEmpList, string strQtr, string strYear, string strState,
            string strReportType, PreparerInfo pr, string nameControl)
        {
            // InitializeComponent must run first because it creates lblReturn, which the last line
            // writes.
            InitializeComponent();
            m_TransmitterID = strTransmitterID;
            m_EmployerList = lstEmpList;
            m_Qtr = strQtr;
            m_Year = strYear;
            m_State = strState;
            m_ReportType = strReportType;
            m_Preparer = pr;
            m_NameControl = nameControl;
            lblReturn.Text = "Return " + strReportType + "   Tax year " + strYear + "   Quarter " + strQtr + "   Transmitter " + strTransmitterID;
        }

        /// <summary>
        /// A corrected 1099; transmitterKey is the receipt, submission and record id of the return
        /// being corrected.
        /// </summary>
        public frmProcessing(TransmitterInfo transmitter, IssuerData issuer, CorrectedEntryGrid correctedEntry, string transmitterKey, string taxYr, string mode)
        {
            InitializeComponent();
            m_Transmitter = transmitter;
            m_Issuer = issuer;
            m_CorrectedEntry = correctedEntry;
            m_TransmitterKey = transmitterKey;
            m_Year = taxYr;
            m_Mode = mode;
            lblReturn.Text = "Corrected " + correctedEntry.type1099 + "   Tax year " + taxYr + "   Recipient " + correctedEntry.vendorID + "   Original " + transmitterKey;
        }

        /// <summary>
        /// The builder of an employer return, by report type.
        /// </summary>
        internal static XMLutilities builderFor(string reportType)
        {
            // Returns null for a report type it does not know, and btnProcess_Click then stops
            // with a message.
            if (reportType == Constants.ReportType.FORM_941) return new XML941();
            if (reportType == Constants.ReportType.FORM_940) return new XML940();
            if (reportType == Constants.ReportType.FORM_943) return new XML943();
            if (reportType == Constants.ReportType.FORM_DE9) return new XMLCA();
            if (reportType == Constants.ReportType.FORM_DE7) return new XMLCADE7();
            return null;
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            string strFile = "";
            List<string> validComp = new List<string>();
            List<ErrorUtilities> errors;
            // The finally block restores the cursor on every exit from the try, including the
            // early return for an unknown report type and any exception from composeXML, which
            // still propagates.
            Cursor = Cursors.WaitCursor;
            try
            {
                if (m_Mode == MODE_CORRECTED_1099)
                {
                    XML1099_Corrected corrected = new XML1099_Corrected();
                    // The preparer comes from a new XMLutil, not from the caller, and no quarter
                    // is passed; only the tax year goes in.
                    errors = corrected.composeXML(m_Year, m_Transmitter, m_TransmitterKey, m_CorrectedEntry, ref strFile, new XMLutil().getPreparer(), ref validComp);
                }
                else
                {
                    XMLutilities builder = builderFor(m_ReportType);
                    if (builder == null)
                    {
                        MessageBox.Show("Return " + m_ReportType + " has no e-file builder.");
                        return;
                    }
                    errors = builder.composeXML(m_Qtr, m_Year, m_TransmitterID, m_EmployerList, ref strFile, m_Preparer, ref validComp, m_NameControl);
                }
            }
            finally
            {
                Cursor = Cursors.Default;
            }
            // Lists the included names in the order composeXML added them, then the error count
            // and one "business id: message" line per error.
            List<string> lines = new List<string>();
            lines.Add("Included:");
            lines.AddRange(validComp);
            lines.Add("");
            lines.Add("Errors: " + errors.Count);
            errors.ForEach(err => lines.Add(err.strBusinessID + ": " + err.Error));
            lines.Add("");
            // An empty path, as initialised above, is shown as "none written".
            lines.Add("E-file bundle: " + (strFile == "" ? "none written" : strFile));
            txtResult.Lines = lines.ToArray();
        }

        private void btnPrevious_Click(object sender, EventArgs e)
        {
            // The screen to return to depends on the mode; if its pointer is null or already
            // disposed, this form just closes and nothing is shown.
            Form previous = m_Mode == MODE_CORRECTED_1099 ? Transmitter1099_Corrected.frmTransmitter1099Prc : frmTransmitter.frmTransmitterPtr;
            Close();
            if (previous != null && !previous.IsDisposed)
                previous.Show();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
            // Skips the transmitter screen and shows the first screen again, unless frmYearPtr is
            // null or disposed.
            if (frmYear.frmYearPtr != null && !frmYear.frmYearPtr.IsDisposed)
                frmYear.frmYearPtr.Show();
        }

        private void InitializeComponent()
        {
            this.lblReturn = new Label();
            this.txtResult = new TextBox();
            this.btnProcess = new Button();
            this.btnPrevious = new Button();
            this.btnClose = new Button();
            this.SuspendLayout();
            this.lblReturn.Location = new System.Drawing.Point(12, 12);
            this.lblReturn.Name = "lblReturn";
            this.lblReturn.Size = new System.Drawing.Size(660, 20);
            this.txtResult.Location = new System.Drawing.Point(12, 40);
            this.txtResult.Multiline = true;
            this.txtResult.Name = "txtResult";
            this.txtResult.ReadOnly = true;
            this.txtResult.ScrollBars = ScrollBars.Both;
            this.txtResult.Size = new System.Drawing.Size(660, 300);
            this.txtResult.WordWrap = false;
            this.btnPrevious.Location = new System.Drawing.Point(397, 352);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new System.Drawing.Size(85, 27);
            this.btnPrevious.Text = "Previous";
            this.btnPrevious.Click += new EventHandler(this.btnPrevious_Click);
            this.btnProcess.Location = new System.Drawing.Point(492, 352);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(85, 27);
            this.btnProcess.Text = "Process";
            this.btnProcess.Click += new EventHandler(this.btnProcess_Click);
            this.btnClose.Location = new System.Drawing.Point(587, 352);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(85, 27);
            this.btnClose.Text = "Close";
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            this.ClientSize = new System.Drawing.Size(684, 391);
            this.Controls.AddRange(new Control[] { this.lblReturn, this.txtResult, this.btnPrevious, this.btnProcess, this.btnClose });
            this.Name = "frmProcessing";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Processing";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
