/*
 * Uploads one encrypted file, given by path, to the FTP folder named in the configuration, showing
 * the file and the outcome in two labels.
 */
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Sends the encrypted PIN request to the e-file server by FTP. The server's address is the
    /// EfileUploadUrl setting of the program's .config file.
    /// </summary>
    public class frmUploadfile : Form
    {
        private string m_File;
        private Label lblFile;
        private Label lblStatus;
        private Button btnUpload;
        private Button btnClose;

        public frmUploadfile(string encryptedFile)
        {
            InitializeComponent();
            m_File = encryptedFile;
            lblFile.Text = "File: " + encryptedFile;
        }

        /// <summary>
        /// Uploads the whole file in one request, under its own file name, and shows the server's
        /// answer; a failure is shown the same way and the file stays for another try.
        /// </summary>
        private void btnUpload_Click(object sender, EventArgs e)
        {
            try
            {
                string url = ConfigurationManager.AppSettings["EfileUploadUrl"];
                FtpWebRequest request = (FtpWebRequest)WebRequest.Create(url.TrimEnd('/') + "/" + Path.GetFileName(m_File.Replace('\\', '/')));
                request.Method = WebRequestMethods.Ftp.UploadFile;
                // Binary mode sends the bytes unchanged, with no line-ending translation.
                request.UseBinary = true;
                byte[] contents = File.ReadAllBytes(m_File);
                request.ContentLength = contents.Length;
                // The request stream is closed before GetResponse, so the upload is complete by
                // the time the server's answer is read.
                using (Stream requestStream = request.GetRequestStream())
                {
                    requestStream.Write(contents, 0, contents.Length);
                }
                using (FtpWebResponse response = (FtpWebResponse)request.GetResponse())
                {
                    lblStatus.Text = "Uploaded: " + response.StatusDescription.Trim();
                }
            }
            catch (Exception ex)
            {
                // Every failure ends here, including a missing EfileUploadUrl setting, an
                // unreadable file and a refusal from the server.
                lblStatus.Text = "Upload failed: " + ex.Message;
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.lblFile = new Label();
            this.lblStatus = new Label();
            this.btnUpload = new Button();
            this.btnClose = new Button();
            this.SuspendLayout();
            this.lblFile.Location = new System.Drawing.Point(12, 15);
            this.lblFile.Name = "lblFile";
            this.lblFile.Size = new System.Drawing.Size(560, 35);
            this.lblStatus.Location = new System.Drawing.Point(12, 55);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(560, 35);
            this.btnUpload.Location = new System.Drawing.Point(392, 100);
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.Size = new System.Drawing.Size(85, 27);
            this.btnUpload.Text = "Upload";
            this.btnUpload.Click += new EventHandler(this.btnUpload_Click);
            this.btnClose.Location = new System.Drawing.Point(487, 100);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(85, 27);
            this.btnClose.Text = "Close";
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            this.ClientSize = new System.Drawing.Size(584, 140);
            this.Controls.AddRange(new Control[] { this.lblFile, this.lblStatus, this.btnUpload, this.btnClose });
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.Name = "frmUploadfile";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Upload E-File PIN Request";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
