/*
 * Shows the current chart-of-accounts date from the record that GLController loads, takes a new
 * date typed as MM/YYYY, checks it and writes it back through the same controller. The constructor
 * fills the form. The Save click checks the input, then saves and closes the form. Pressing Enter
 * in the new-date box runs the same check but only moves focus to Save.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1InputPanel;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
	/// <summary>
	/// Summary description for frmSetCOADate.
	/// </summary>
	public class frmSetCOADate : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;
		private C1InputPanel inputPanelSetCOADate;
		private C1Button btnCancel;
		private C1Button btnOk;
		private C1Label lblSetNewDate;
		private C1Label lblCurrentCOADate;
		private C1Label lblEnterNewCOADate;
		private C1TextBox txtCurrentCOADate;
		private C1TextBox txtEnterNewCOADate;


		public frmSetCOADate()
		{
			components = null;
			
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// This must run after InitializeComponent, because it writes to text boxes created
			// there.
			fillFrmSetCOADate();
		}

		/// <summary>
		/// displays the current COADate and opens txtEnterNewCOADate for
		/// input.
		/// </summary>
		private void fillFrmSetCOADate()
		{
			GLController _GLController = new GLController();
			GLSysInfoTable drGlSysInfo = _GLController.populateGLSysInfo();
			this.txtCurrentCOADate.Text = drGlSysInfo.processedUntil;
			// The current date is only displayed; saveFrmSetCOADate writes back only the new-date
			// box.
			this.txtCurrentCOADate.Enabled = false;
			this.txtEnterNewCOADate.Text = String.Empty;
		}

		/// <summary>
		/// Returns false only when the text parses as an int from 1 to 12. For example, "05" gives
		/// 5 and is valid, while "13" or "ab" is invalid.
		/// </summary>
		private bool isMonthInvalid(string month)
		{
			int monthNumber;
			if (int.TryParse(month, out monthNumber) && (1 <= monthNumber) && (monthNumber <= 12))
				return false;

			return true;
		}
		private bool isYearInvalid(string year)
		{
			return false;
		}
		private bool isTxtEnterNewCOADateInvalid()
		{
			string newCOADate = String.Empty;
			string[] month;

			newCOADate = this.txtEnterNewCOADate.Text;
			// Split always returns at least one element, so month[0] exists even when there is no
			// slash. For example, "05/2024" gives month[0] = "05".
			month = newCOADate.Split('/');

			// The empty case is checked first so that the user gets the enter-a-date message
			// rather than the month message for a blank box.
			if (txtEnterNewCOADate.Text.Equals(String.Empty))
			{
				MessageBox.Show(CResourceManagerPL.getString("STR_Please_Enter_Date"));
				((C1TextBox)this.txtEnterNewCOADate).Focus();
				return true;
			}
			if (isMonthInvalid(month[0]))
			{
				MessageBox.Show(CResourceManagerPL.getString("STR_Month_NotEntered"));
				((C1TextBox)this.txtEnterNewCOADate).Focus();
				
				// Positions Cursor on date field for ease of Input
				txtEnterNewCOADate.Select(0, month[0].Length);
				return true;
			}
			// month[1] exists only if the text contains '/'; input with no slash, such as "5",
			// skips the year check.
			if (month.Length > 1 && isYearInvalid(month[1]))
			{
			}

			return false;
		}
		private bool frmSetCOADateInvalidInput()
		{
			if (isTxtEnterNewCOADateInvalid())
				return true;
			return false;
		}
		private void saveFrmSetCOADate()
		{
			// The record is loaded again here instead of reusing the one from fillFrmSetCOADate.
			// Only processedUntil changes before the record is passed to updateGLSysInfo.
			GLController _GLController = new GLController();
			GLSysInfoTable drGlSysInfo = _GLController.populateGLSysInfo();

			// The raw text is stored as typed.
			drGlSysInfo.processedUntil = this.txtEnterNewCOADate.Text;

			_GLController.updateGLSysInfo(drGlSysInfo);

			// The form closes only after updateGLSysInfo returns.
			Close();
		}
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}

			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.inputPanelSetCOADate = new C1.Win.C1InputPanel.C1InputPanel();
			this.btnCancel = new C1.Win.C1Input.C1Button();
			this.btnOk = new C1.Win.C1Input.C1Button();
			this.lblSetNewDate = new C1.Win.C1Input.C1Label();
			this.lblCurrentCOADate = new C1.Win.C1Input.C1Label();
			this.lblEnterNewCOADate = new C1.Win.C1Input.C1Label();
			this.txtCurrentCOADate = new C1.Win.C1Input.C1TextBox();
			this.txtEnterNewCOADate = new C1.Win.C1Input.C1TextBox();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lblSetNewDate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lblCurrentCOADate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lblEnterNewCOADate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtCurrentCOADate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtEnterNewCOADate)).BeginInit();
			this.SuspendLayout();
			// 
			// inputPanelSetCOADate
			// 
			this.inputPanelSetCOADate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.inputPanelSetCOADate.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
			this.inputPanelSetCOADate.BorderThickness = 1;
			this.inputPanelSetCOADate.Font = new System.Drawing.Font("Verdana", 9F);
			this.inputPanelSetCOADate.Location = new System.Drawing.Point(24, 33);
			this.inputPanelSetCOADate.Name = "inputPanelSetCOADate";
			this.inputPanelSetCOADate.Size = new System.Drawing.Size(386, 148);
			this.inputPanelSetCOADate.TabIndex = 0;
			this.inputPanelSetCOADate.TabStop = false;
			// 
			// btnCancel
			// 
			this.btnCancel.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnCancel.Location = new System.Drawing.Point(300, 201);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(110, 35);
			this.btnCancel.TabIndex = 3;
			this.btnCancel.Text = "Exit";
			this.btnCancel.UseVisualStyleBackColor = true;
			this.btnCancel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.btnCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnOk
			// 
			this.btnOk.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnOk.Location = new System.Drawing.Point(170, 201);
			this.btnOk.Name = "btnOk";
			this.btnOk.Size = new System.Drawing.Size(110, 35);
			this.btnOk.TabIndex = 2;
			this.btnOk.Text = "Save";
			this.btnOk.UseVisualStyleBackColor = true;
			this.btnOk.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.btnOk.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
			// 
			// lblSetNewDate
			// 
			this.lblSetNewDate.AutoSize = true;
			this.lblSetNewDate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblSetNewDate.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblSetNewDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.lblSetNewDate.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSetNewDate.ForeColor = System.Drawing.Color.Black;
			this.lblSetNewDate.Location = new System.Drawing.Point(50, 20);
			this.lblSetNewDate.Name = "lblSetNewDate";
			this.lblSetNewDate.Size = new System.Drawing.Size(123, 24);
			this.lblSetNewDate.TabIndex = 23;
			this.lblSetNewDate.Tag = null;
			this.lblSetNewDate.Text = "Set New COA Date";
			this.lblSetNewDate.TextDetached = true;
			this.lblSetNewDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// lblCurrentCOADate
			// 
			this.lblCurrentCOADate.AutoSize = true;
			this.lblCurrentCOADate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblCurrentCOADate.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblCurrentCOADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.lblCurrentCOADate.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblCurrentCOADate.ForeColor = System.Drawing.Color.Black;
			this.lblCurrentCOADate.Location = new System.Drawing.Point(50, 68);
			this.lblCurrentCOADate.Name = "lblCurrentCOADate";
			this.lblCurrentCOADate.Size = new System.Drawing.Size(227, 24);
			this.lblCurrentCOADate.TabIndex = 24;
			this.lblCurrentCOADate.Tag = null;
			this.lblCurrentCOADate.Text = "Current COA Date (MM/YYYY)";
			this.lblCurrentCOADate.TextDetached = true;
			this.lblCurrentCOADate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// lblEnterNewCOADate
			// 
			this.lblEnterNewCOADate.AutoSize = true;
			this.lblEnterNewCOADate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblEnterNewCOADate.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.lblEnterNewCOADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.lblEnterNewCOADate.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblEnterNewCOADate.ForeColor = System.Drawing.Color.Black;
			this.lblEnterNewCOADate.Location = new System.Drawing.Point(50, 109);
			this.lblEnterNewCOADate.Name = "lblEnterNewCOADate";
			this.lblEnterNewCOADate.Size = new System.Drawing.Size(251, 24);
			this.lblEnterNewCOADate.TabIndex = 25;
			this.lblEnterNewCOADate.Tag = null;
			this.lblEnterNewCOADate.Text = "Enter New COA Date (MM/YYYY)";
			this.lblEnterNewCOADate.TextDetached = true;
			this.lblEnterNewCOADate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// txtCurrentCOADate
			// 
			this.txtCurrentCOADate.AutoSize = false;
			this.txtCurrentCOADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.txtCurrentCOADate.Location = new System.Drawing.Point(305, 70);
			this.txtCurrentCOADate.Name = "txtCurrentCOADate";
			this.txtCurrentCOADate.Size = new System.Drawing.Size(70, 27);
			this.txtCurrentCOADate.TabIndex = 0;
			this.txtCurrentCOADate.Tag = null;
			this.txtCurrentCOADate.TextDetached = true;
			this.txtCurrentCOADate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// txtEnterNewCOADate
			// 
			this.txtEnterNewCOADate.AutoSize = false;
			this.txtEnterNewCOADate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.txtEnterNewCOADate.Location = new System.Drawing.Point(305, 110);
			this.txtEnterNewCOADate.Name = "txtEnterNewCOADate";
			this.txtEnterNewCOADate.Size = new System.Drawing.Size(70, 27);
			this.txtEnterNewCOADate.TabIndex = 1;
			this.txtEnterNewCOADate.Tag = null;
			this.txtEnterNewCOADate.TextDetached = true;
			this.txtEnterNewCOADate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.txtEnterNewCOADate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtEnterNewCOADate_KeyPress);
			// 
			// frmSetCOADate
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
			this.ClientSize = new System.Drawing.Size(444, 268);
			this.ControlBox = false;
			this.Controls.Add(this.txtEnterNewCOADate);
			this.Controls.Add(this.txtCurrentCOADate);
			this.Controls.Add(this.lblEnterNewCOADate);
			this.Controls.Add(this.lblCurrentCOADate);
			this.Controls.Add(this.lblSetNewDate);
			this.Controls.Add(this.btnCancel);
			this.Controls.Add(this.btnOk);
			this.Controls.Add(this.inputPanelSetCOADate);
			this.Name = "frmSetCOADate";
			this.Text = "Set Chart Of Accounts Date";
			((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lblSetNewDate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lblCurrentCOADate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lblEnterNewCOADate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtCurrentCOADate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtEnterNewCOADate)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
		#endregion
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			Close();
		}
		private void btnOk_Click(object sender, System.EventArgs e)
		{
			// The validator shows its own message and sets focus, so this handler only needs to
			// stop.
			if (frmSetCOADateInvalidInput())
				return;

			saveFrmSetCOADate();

		}

		/// <summary>
		/// We handle a return within the IsTxtEnterNewCOADateInvalid routine.
		/// </summary>
		private void txtEnterNewCOADate_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// Character 13 is the Enter key. Marking the key handled stops the text box from
			// processing it further. Valid input moves focus to Save without saving.
			if (e.KeyChar == (char) 13)
			{
				e.Handled = true;
				if (isTxtEnterNewCOADateInvalid()) return;
				btnOk.Focus();
			}
		}
	}
}
