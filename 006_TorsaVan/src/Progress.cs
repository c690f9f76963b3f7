/*
 * A fixed, centered dialog with a message and a busy bar. Nothing in the class closes or updates
 * it, so whoever shows it must also close it.
 */
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Small window that tells the user the California returns are being built.
    /// </summary>
    public class Progress : Form
    {
        private Label lblMessage;
        private ProgressBar progressBar1;

        public Progress()
        {
            this.lblMessage = new Label();
            this.progressBar1 = new ProgressBar();
            this.SuspendLayout();
            this.lblMessage.Location = new System.Drawing.Point(12, 12);
            this.lblMessage.Size = new System.Drawing.Size(300, 20);
            this.lblMessage.Text = "Building the e-file returns, please wait...";
            this.progressBar1.Location = new System.Drawing.Point(12, 40);
            this.progressBar1.Size = new System.Drawing.Size(300, 20);
            // Marquee style animates on its own, so no Value or Maximum has to be set or advanced.
            this.progressBar1.Style = ProgressBarStyle.Marquee;
            this.ClientSize = new System.Drawing.Size(324, 75);
            this.Controls.AddRange(new Control[] { this.lblMessage, this.progressBar1 });
            // Without a control box the title bar offers no way to close the window.
            this.ControlBox = false;
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.Name = "Progress";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Progress";
            this.ResumeLayout(false);
        }
    }
}
