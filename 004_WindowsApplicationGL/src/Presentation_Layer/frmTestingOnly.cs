/*
 * Asks for a company ID in a small dialog. OK, or Enter in the text box, copies the text into test
 * and closes with DialogResult.OK. Cancel closes with DialogResult.Cancel and leaves test
 * unchanged, so a caller should read test only after an OK result.
 */
#nullable disable
using C1.Win.C1Input;
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer
{
  public class frmTestingOnly : Form
  {
    public string test = string.Empty;
    private IContainer components;
    private C1Button btnOK;
    private C1TextBox txtCompanyID;
    private C1Label lblCompany;
    private C1Button btnCancel;

    public frmTestingOnly()
    {
      this.InitializeComponent();
    }

    private void btnCancel_Click(object sender, EventArgs e)
    {
      this.DialogResult = DialogResult.Cancel;
      this.Close();
    }

    private void txtCompanyID_KeyPress(object sender, KeyPressEventArgs e)
    {
      if (e.KeyChar != '\r')
        return;
      this.test = this.txtCompanyID.Text;
      this.DialogResult = DialogResult.OK;
      this.Close();
      // Marks the Enter key handled so the text box does not process it further.
      e.Handled = true;
    }

    private void btnOK_Click(object sender, EventArgs e)
    {
      this.test = this.txtCompanyID.Text;
      this.DialogResult = DialogResult.OK;
      this.Close();
    }

    protected override void Dispose(bool disposing)
    {
      if (disposing && this.components != null)
        this.components.Dispose();
      base.Dispose(disposing);
    }

    private void InitializeComponent()
    {
      this.btnOK = new C1Button();
      this.txtCompanyID = new C1TextBox();
      this.lblCompany = new C1Label();
      this.btnCancel = new C1Button();
      this.txtCompanyID.BeginInit();
      this.lblCompany.BeginInit();
      this.SuspendLayout();
      this.btnOK.Location = new System.Drawing.Point(193, 22);
      this.btnOK.Margin = new Padding(2);
      this.btnOK.Name = "btnOK";
      this.btnOK.Size = new System.Drawing.Size(50, 23);
      this.btnOK.TabIndex = 2;
      this.btnOK.Text = "&OK";
      this.btnOK.UseVisualStyleBackColor = true;
      this.btnOK.Click += new EventHandler(this.btnOK_Click);
      this.txtCompanyID.Location = new System.Drawing.Point(113, 22);
      this.txtCompanyID.Margin = new Padding(2);
      this.txtCompanyID.Name = "txtCompanyID";
      this.txtCompanyID.Size = new System.Drawing.Size(67, 20);
      this.txtCompanyID.TabIndex = 1;
      this.txtCompanyID.Tag = (object) null;
      this.txtCompanyID.KeyPress += new KeyPressEventHandler(this.txtCompanyID_KeyPress);
      this.lblCompany.AutoSize = true;
      this.lblCompany.BorderStyle = BorderStyle.None;
      this.lblCompany.Location = new System.Drawing.Point(35, 22);
      this.lblCompany.Margin = new Padding(2, 0, 2, 0);
      this.lblCompany.Name = "lblCompany";
      this.lblCompany.Size = new System.Drawing.Size(65, 13);
      this.lblCompany.TabIndex = 0;
      this.lblCompany.Tag = (object) null;
      this.lblCompany.Text = "Company ID";
      this.lblCompany.TextDetached = true;
      this.btnCancel.Location = new System.Drawing.Point(253, 22);
      this.btnCancel.Margin = new Padding(2);
      this.btnCancel.Name = "btnCancel";
      this.btnCancel.Size = new System.Drawing.Size(50, 23);
      this.btnCancel.TabIndex = 3;
      this.btnCancel.Text = "&Cancel";
      this.btnCancel.UseVisualStyleBackColor = true;
      this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
      this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
      this.AutoScaleMode = AutoScaleMode.Font;
      this.ClientSize = new System.Drawing.Size(341, 72);
      this.Controls.Add((Control) this.btnCancel);
      this.Controls.Add((Control) this.lblCompany);
      this.Controls.Add((Control) this.txtCompanyID);
      this.Controls.Add((Control) this.btnOK);
      this.Margin = new Padding(2);
      this.Name = "frmTestingOnly";
      this.StartPosition = FormStartPosition.CenterScreen;
      this.Text = "Export Chart of Accounts To Excel";
      this.txtCompanyID.EndInit();
      this.lblCompany.EndInit();
      this.ResumeLayout(false);
      this.PerformLayout();
    }
  }
}
