/*
 * A dialog that asks for a company code and accepts it only when a folder of that name exists
 * under VeltaTec.dataPath. Clicking Import, or pressing Return in the text box or on the Import
 * button, runs the same folder check. On success the entry is copied to the public companyId field
 * and the dialog closes with OK; on failure the text is reselected for retyping. Cancel closes
 * with Cancel.
 */
using C1.Win.C1FlexGrid;
using System;
using WindowsApplication_GL.Business_Layer;
using System.ComponentModel;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1Input;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmTestingImportGL : Form
    {
        /// <summary>
        /// Written only on the OK path, so after Cancel it still holds its earlier value.
        /// </summary>
        public string companyId = string.Empty;
        private IContainer components = null;
        private C1Button btnCancel;
        private C1Label lblCompany;
        private C1TextBox txtCompanyID;
        private C1Button btnImport;

        public frmTestingImportGL()
        {
            InitializeComponent();
        }
        void btnCancel_Click(Object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            this.Close();
        }

        private void btnImport_Click(object sender, EventArgs e)
        {
            if (amePath() == true)
            {
                companyId = txtCompanyID.Text;
                DialogResult = DialogResult.OK;
                this.Close();
            }
            else
            {
                // Selecting before focusing lets the next keystroke replace the rejected code.
                txtCompanyID.SelectAll();
                txtCompanyID.Focus();
            }
        }

        /// <summary>
        /// Wired to both the text box and the Import button; any key other than Return is ignored.
        /// </summary>
        private void btnImport_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                if (amePath() == true)
                {
                    companyId = txtCompanyID.Text;
                    DialogResult = DialogResult.OK;
                    this.Close();
                }
                else
                {
                    txtCompanyID.SelectAll();
                    txtCompanyID.Focus();
                }
            }
        }
        /// <summary>
        /// Shows the error box itself before returning false, so callers only refocus. Example:
        /// dataPath "D:\Data\" and entry "ACME" check "D:\Data\ACME".
        /// </summary>
        private bool amePath()
        {
            // Plain concatenation with no separator added, so the code is appended straight onto
            // the data folder; an empty entry tests the data folder itself.
            string path = VeltaTec.dataPath + txtCompanyID.Text;
            if (!Directory.Exists(path))
            {
                MessageBox.Show("This company with folder not exist", "System Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.btnCancel = new C1Button();
            this.lblCompany = new C1Label();
            this.txtCompanyID = new C1TextBox();
            this.btnImport = new C1Button();
            ((ISupportInitialize)(this.lblCompany)).BeginInit();
            ((ISupportInitialize)(this.txtCompanyID)).BeginInit();
            this.SuspendLayout();
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new Point(379, 59);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(75, 36);
            this.btnCancel.TabIndex = 7;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            // 
            // lblCompany
            // 
            this.lblCompany.AutoSize = true;
            this.lblCompany.BorderStyle = BorderStyle.None;
            this.lblCompany.Location = new Point(52, 59);
            this.lblCompany.Name = "lblCompany";
            this.lblCompany.Size = new Size(97, 20);
            this.lblCompany.TabIndex = 4;
            this.lblCompany.Tag = null;
            this.lblCompany.Text = "Company ID";
            this.lblCompany.TextDetached = true;
            // 
            // txtCompanyID
            // 
            this.txtCompanyID.Location = new Point(168, 59);
            this.txtCompanyID.Name = "txtCompanyID";
            this.txtCompanyID.Size = new Size(100, 26);
            this.txtCompanyID.TabIndex = 5;
            this.txtCompanyID.Tag = null;
            this.txtCompanyID.KeyPress += new KeyPressEventHandler(this.btnImport_KeyPress);
            // 
            // btnImport
            // 
            this.btnImport.Location = new Point(288, 59);
            this.btnImport.Name = "btnImport";
            this.btnImport.Size = new Size(75, 36);
            this.btnImport.TabIndex = 6;
            this.btnImport.Text = "Import";
            this.btnImport.UseVisualStyleBackColor = true;
            this.btnImport.Click += new EventHandler(this.btnImport_Click);
            this.btnImport.KeyPress += new KeyPressEventHandler(this.btnImport_KeyPress);
            // 
            // frmTestingImportGL
            // 
            this.AutoScaleDimensions = new SizeF(9F, 20F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(619, 147);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.lblCompany);
            this.Controls.Add(this.txtCompanyID);
            this.Controls.Add(this.btnImport);
            this.Name = "frmTestingImportGL";
            this.Text = "Import GL";
            ((ISupportInitialize)(this.lblCompany)).EndInit();
            ((ISupportInitialize)(this.txtCompanyID)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
