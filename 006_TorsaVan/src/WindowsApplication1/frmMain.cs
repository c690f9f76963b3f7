/*
 * Main window. Its status bar shows the data folder and the customer ID, and its E-File menu opens
 * the return and PIN screens. The constructor fills the status labels right after the controls are
 * built.
 */
using System;
using System.Windows.Forms;
using TorsaVan;

namespace WindowsApplication1
{
    /// <summary>
    /// Main window of the e-file builder: its menu opens the return screens (year, quarter, state
    /// and return first, through frmYear) and the e-file PIN request.
    /// </summary>
    public class frmMain : Form
    {
        private MenuStrip menuStrip1;
        private ToolStripMenuItem mnuFile;
        private ToolStripMenuItem mnuExit;
        private ToolStripMenuItem mnuEfile;
        private ToolStripMenuItem mnuReturns;
        private ToolStripMenuItem mnuPIN;
        private StatusStrip statusStrip1;
        private ToolStripStatusLabel lblDataPath;
        private ToolStripStatusLabel lblCustomer;

        public frmMain()
        {
            InitializeComponent();
            string customerId = "";
            // customerId starts empty and is filled through the ref argument. Whatever
            // readCustomerId leaves in it is shown as is.
            new WinRegistry().readCustomerId(ref customerId);
            lblDataPath.Text = "Data folder: " + new PublicVariables().GetDataPath();
            lblCustomer.Text = "Customer ID: " + customerId;
        }

        /// <summary>
        /// One year screen serves every return; it stays open behind the screens it starts, which
        /// come back to it on Previous.
        /// </summary>
        private void mnuReturns_Click(object sender, EventArgs e)
        {
            // A closed form is disposed and cannot be shown again, so a new one is made when the
            // stored screen is missing or disposed.
            if (frmYear.frmYearPtr == null || frmYear.frmYearPtr.IsDisposed)
                frmYear.frmYearPtr = new frmYear();
            frmYear.frmYearPtr.Show();
            // Activate brings an already open year screen to the front instead of opening a second
            // one.
            frmYear.frmYearPtr.Activate();
        }

        private void mnuPIN_Click(object sender, EventArgs e)
        {
            // Each click opens a new, separate PIN window; none is kept or reused.
            new frmPIN().Show();
        }

        private void mnuExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.menuStrip1 = new MenuStrip();
            this.mnuFile = new ToolStripMenuItem();
            this.mnuExit = new ToolStripMenuItem();
            this.mnuEfile = new ToolStripMenuItem();
            this.mnuReturns = new ToolStripMenuItem();
            this.mnuPIN = new ToolStripMenuItem();
            this.statusStrip1 = new StatusStrip();
            this.lblDataPath = new ToolStripStatusLabel();
            this.lblCustomer = new ToolStripStatusLabel();
            this.menuStrip1.SuspendLayout();
            this.statusStrip1.SuspendLayout();
            this.SuspendLayout();
            this.menuStrip1.Items.AddRange(new ToolStripItem[] { this.mnuFile, this.mnuEfile });
            this.menuStrip1.Name = "menuStrip1";
            this.mnuFile.DropDownItems.Add(this.mnuExit);
            this.mnuFile.Name = "mnuFile";
            this.mnuFile.Text = "&File";
            this.mnuExit.Name = "mnuExit";
            this.mnuExit.Text = "E&xit";
            this.mnuExit.Click += new EventHandler(this.mnuExit_Click);
            this.mnuEfile.DropDownItems.AddRange(new ToolStripItem[] { this.mnuReturns, this.mnuPIN });
            this.mnuEfile.Name = "mnuEfile";
            this.mnuEfile.Text = "&E-File";
            this.mnuReturns.Name = "mnuReturns";
            this.mnuReturns.Text = "&Returns (941, 940, 943, DE9, DE7, 1099)...";
            this.mnuReturns.Click += new EventHandler(this.mnuReturns_Click);
            this.mnuPIN.Name = "mnuPIN";
            this.mnuPIN.Text = "&PIN Request...";
            this.mnuPIN.Click += new EventHandler(this.mnuPIN_Click);
            this.statusStrip1.Items.AddRange(new ToolStripItem[] { this.lblDataPath, this.lblCustomer });
            this.statusStrip1.Name = "statusStrip1";
            this.lblDataPath.Name = "lblDataPath";
            this.lblCustomer.Name = "lblCustomer";
            this.ClientSize = new System.Drawing.Size(560, 200);
            this.Controls.Add(this.statusStrip1);
            this.Controls.Add(this.menuStrip1);
            this.MainMenuStrip = this.menuStrip1;
            this.Name = "frmMain";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "E-File";
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
