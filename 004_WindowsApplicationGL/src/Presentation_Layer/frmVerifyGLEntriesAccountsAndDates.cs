/*
 * Lays out a fixed-size dialog with a month-and-year text box over a colored input panel, plus
 * Verify and Cancel buttons; its control box is off, so the title bar offers no close.
 */
#nullable disable
using C1.Win.C1Input;
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer
{
  public class frmVerifyGLEntriesAccountsAndDates : Form
  {
    private IContainer components;
    private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
    private C1TextBox txtMonthAndYear;
    private Label lblVerifyMonthAndYear;
    private C1Button btnCancel;
    private C1Button btnOk;

    public frmVerifyGLEntriesAccountsAndDates() => this.InitializeComponent();

    /// <summary>
    /// When the form is shown with ShowDialog, Close with no result set leaves DialogResult as
    /// Cancel.
    /// </summary>
    private void btnCancel_Click(object sender, EventArgs e) => this.Close();

    protected override void Dispose(bool disposing)
    {
      if (disposing && this.components != null)
        this.components.Dispose();
      base.Dispose(disposing);
    }

    private void InitializeComponent()
    {
      this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
      this.txtMonthAndYear = new C1TextBox();
      this.lblVerifyMonthAndYear = new Label();
      this.btnCancel = new C1Button();
      this.btnOk = new C1Button();
      ((ISupportInitialize) this.inputPanelVerifyGLEntriesAccounts).BeginInit();
      this.txtMonthAndYear.BeginInit();
      this.SuspendLayout();
      this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
      this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
      this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
      this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Verdana", 9f);
      this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(25, 49);
      this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
      this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(507, 101);
      this.inputPanelVerifyGLEntriesAccounts.TabIndex = 40;
      this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
      this.txtMonthAndYear.AutoSize = false;
      this.txtMonthAndYear.BorderStyle = BorderStyle.FixedSingle;
      this.txtMonthAndYear.Location = new System.Drawing.Point(337, 88);
      this.txtMonthAndYear.Name = "txtMonthAndYear";
      this.txtMonthAndYear.Size = new System.Drawing.Size(124, 27);
      this.txtMonthAndYear.TabIndex = 104;
      this.txtMonthAndYear.Tag = (object) null;
      this.txtMonthAndYear.TextDetached = true;
      this.txtMonthAndYear.VisualStyleBaseStyle = VisualStyle.Office2007Blue;
      this.lblVerifyMonthAndYear.AutoSize = true;
      this.lblVerifyMonthAndYear.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
      this.lblVerifyMonthAndYear.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
      this.lblVerifyMonthAndYear.Location = new System.Drawing.Point(62, 88);
      this.lblVerifyMonthAndYear.Name = "lblVerifyMonthAndYear";
      this.lblVerifyMonthAndYear.Size = new System.Drawing.Size(253, 22);
      this.lblVerifyMonthAndYear.TabIndex = 105;
      this.lblVerifyMonthAndYear.Text = "Enter Month and Year to Verify";
      this.btnCancel.AutoSizeMode = AutoSizeMode.GrowAndShrink;
      this.btnCancel.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
      this.btnCancel.Location = new System.Drawing.Point(412, 179);
      this.btnCancel.Name = "btnCancel";
      this.btnCancel.Size = new System.Drawing.Size(118, 47);
      this.btnCancel.TabIndex = 107;
      this.btnCancel.Text = "&Cancel";
      this.btnCancel.UseVisualStyleBackColor = true;
      this.btnCancel.VisualStyle = VisualStyle.Office2007Blue;
      this.btnCancel.VisualStyleBaseStyle = VisualStyle.Office2007Blue;
      this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
      this.btnOk.AutoSizeMode = AutoSizeMode.GrowAndShrink;
      this.btnOk.Font = new System.Drawing.Font("Verdana", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte) 0);
      this.btnOk.Location = new System.Drawing.Point(254, 179);
      this.btnOk.Name = "btnOk";
      this.btnOk.Size = new System.Drawing.Size(118, 47);
      this.btnOk.TabIndex = 106;
      this.btnOk.Text = "&Verify";
      this.btnOk.UseVisualStyleBackColor = true;
      this.btnOk.VisualStyle = VisualStyle.Office2007Blue;
      this.btnOk.VisualStyleBaseStyle = VisualStyle.Office2007Blue;
      this.AutoScaleDimensions = new System.Drawing.SizeF(9f, 20f);
      this.AutoScaleMode = AutoScaleMode.Font;
      this.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
      this.ClientSize = new System.Drawing.Size(568, 257);
      this.ControlBox = false;
      this.Controls.Add((Control) this.btnCancel);
      this.Controls.Add((Control) this.btnOk);
      this.Controls.Add((Control) this.txtMonthAndYear);
      this.Controls.Add((Control) this.lblVerifyMonthAndYear);
      this.Controls.Add((Control) this.inputPanelVerifyGLEntriesAccounts);
      this.FormBorderStyle = FormBorderStyle.FixedSingle;
      this.Name = "frmVerifyGLEntriesAccountsAndDates";
      this.Text = "Verify GL Entries Accounts and Dates";
      ((ISupportInitialize) this.inputPanelVerifyGLEntriesAccounts).EndInit();
      this.txtMonthAndYear.EndInit();
      this.ResumeLayout(false);
      this.PerformLayout();
    }
  }
}
