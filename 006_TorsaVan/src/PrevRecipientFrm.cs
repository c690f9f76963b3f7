/*
 * Collects the TIN and name that the original return carried and writes them onto the shared
 * CorrectedEntryGrid object. It then opens frmProcessing with the same transmitter, issuer, key,
 * year and mode it was given. The constructor only stores these values and sets the title from the
 * entry's vendor id. Next validates the input, copies the fields and closes this window, while
 * Previous closes it without touching the entry.
 */
using System;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// For a correction of the recipient's TIN or name: takes the TIN and name that the original
    /// return carried, then hands the correction on to frmProcessing.
    /// </summary>
    public class PrevRecipientFrm : Form
    {
        private TransmitterInfo m_Transmitter;
        private IssuerData m_Issuer;
        private CorrectedEntryGrid m_CorrectedEntry;
        private string m_TransmitterKey;
        private string m_TaxYr;
        private string m_Mode;

        private Label label1;
        private Label label2;
        private Label label3;
        private TextBox txtPrevTIN;
        private TextBox txtPrevPersonName;
        private TextBox txtPrevBusinessName;
        private CheckBox chkSoleProprietor;
        private Button btnNext;
        private Button btnPrevious;

        public PrevRecipientFrm(TransmitterInfo transmitter, IssuerData issuer, CorrectedEntryGrid correctedEntry, string transmitterKey, string taxYr, string mode)
        {
            InitializeComponent();
            m_Transmitter = transmitter;
            m_Issuer = issuer;
            m_CorrectedEntry = correctedEntry;
            m_TransmitterKey = transmitterKey;
            m_TaxYr = taxYr;
            m_Mode = mode;
            Text = "Previous recipient of " + correctedEntry.vendorID;
        }

        /// <summary>
        /// The previous TIN is required, and the name that matches the recipient kind: a person's
        /// name for a sole proprietor, a business name otherwise.
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {
            // Dashes are dropped only for this length check, so "12-3456789" counts as nine
            // characters and passes; letters are not rejected.
            if (txtPrevTIN.Text.Replace("-", "").Trim().Length != 9)
            {
                MessageBox.Show("Please enter the nine digit TIN of the original return.");
                txtPrevTIN.Focus();
                return;
            }
            // Only the name box that matches the checkbox is required, so the other one may stay
            // empty.
            TextBox name = chkSoleProprietor.Checked ? txtPrevPersonName : txtPrevBusinessName;
            if (name.Text.Trim() == "")
            {
                MessageBox.Show("Please enter the recipient name of the original return.");
                name.Focus();
                return;
            }
            // The TIN is stored as typed, with any dashes kept, and both name boxes are copied
            // whatever the checkbox says, so the entry carries everything entered.
            m_CorrectedEntry.prevTIN = txtPrevTIN.Text.Trim();
            m_CorrectedEntry.prevPersonName = txtPrevPersonName.Text.Trim();
            m_CorrectedEntry.prevBusinessName = txtPrevBusinessName.Text.Trim();
            m_CorrectedEntry.soleProprietor = chkSoleProprietor.Checked;
            // The processing window is shown before this form closes, and the corrected-process
            // window is hidden afterwards only when it exists.
            new frmProcessing(m_Transmitter, m_Issuer, m_CorrectedEntry, m_TransmitterKey, m_TaxYr, m_Mode).Show();
            Close();
            if (Transmitter1099_Corrected.frmTransmitter1099Prc != null)
                Transmitter1099_Corrected.frmTransmitter1099Prc.Hide();
        }

        private void btnPrevious_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            this.txtPrevTIN = new TextBox();
            this.txtPrevPersonName = new TextBox();
            this.txtPrevBusinessName = new TextBox();
            this.chkSoleProprietor = new CheckBox();
            this.btnNext = new Button();
            this.btnPrevious = new Button();
            this.SuspendLayout();
            this.label1.Location = new System.Drawing.Point(15, 23);
            this.label1.Size = new System.Drawing.Size(150, 20);
            this.label1.Text = "Previous TIN:";
            this.txtPrevTIN.Location = new System.Drawing.Point(170, 20);
            this.txtPrevTIN.MaxLength = 11;
            this.txtPrevTIN.Name = "txtPrevTIN";
            this.txtPrevTIN.Size = new System.Drawing.Size(120, 20);
            this.chkSoleProprietor.Location = new System.Drawing.Point(170, 50);
            this.chkSoleProprietor.Name = "chkSoleProprietor";
            this.chkSoleProprietor.Size = new System.Drawing.Size(250, 20);
            this.chkSoleProprietor.Text = "Recipient is a person (sole proprietor)";
            this.label2.Location = new System.Drawing.Point(15, 83);
            this.label2.Size = new System.Drawing.Size(150, 20);
            this.label2.Text = "Previous person name:";
            this.txtPrevPersonName.Location = new System.Drawing.Point(170, 80);
            this.txtPrevPersonName.Name = "txtPrevPersonName";
            this.txtPrevPersonName.Size = new System.Drawing.Size(280, 20);
            this.label3.Location = new System.Drawing.Point(15, 113);
            this.label3.Size = new System.Drawing.Size(150, 20);
            this.label3.Text = "Previous business name:";
            this.txtPrevBusinessName.Location = new System.Drawing.Point(170, 110);
            this.txtPrevBusinessName.Name = "txtPrevBusinessName";
            this.txtPrevBusinessName.Size = new System.Drawing.Size(280, 20);
            this.btnPrevious.Location = new System.Drawing.Point(270, 155);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new System.Drawing.Size(85, 27);
            this.btnPrevious.Text = "Previous";
            this.btnPrevious.Click += new EventHandler(this.btnPrevious_Click);
            this.btnNext.Location = new System.Drawing.Point(365, 155);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(85, 27);
            this.btnNext.Text = "Next";
            this.btnNext.Click += new EventHandler(this.btnNext_Click);
            this.ClientSize = new System.Drawing.Size(470, 200);
            this.Controls.AddRange(new Control[] { this.label1, this.txtPrevTIN, this.chkSoleProprietor, this.label2, this.txtPrevPersonName,
                this.label3, this.txtPrevBusinessName, this.btnPrevious, this.btnNext });
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.Name = "PrevRecipientFrm";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
