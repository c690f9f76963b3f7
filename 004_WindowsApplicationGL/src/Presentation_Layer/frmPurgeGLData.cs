/*
 * A Windows Forms dialog that takes a year and deletes general-ledger entries from the oldest
 * stored year up to that year. The year box is tinted while it has focus, and pressing Enter in it
 * moves focus to OK. OK checks that the text is present and numeric. It then asks GLController for
 * the oldest year, passes both years to its delete call, reports success and closes.
 */
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
	public class frmPurgeGLData : C1RibbonForm
	{
		/// <summary>
		/// Created with the form and used only by purgeEntriesHandler for the year lookup and the
		/// delete.
		/// </summary>
		private GLController glc;

		private IContainer components;

		private C1InputPanel inputPanelVerifyGLEntriesAccounts;

		private C1Button btnClose;

		private C1Button btnOk;

		private Label lblPurgeDataForYEar;

		private Label lblInfo;

		private Label lblPleaseNote;

		private C1TextBox txtYear;

		public frmPurgeGLData()
		{
			this.glc = new GLController();
			this.components = null;
			// This must run before initData, because txtYear stays null until InitializeComponent
			// creates it.
			this.InitializeComponent();
			this.initData();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void initData()
		{
			// Typing starts in the year box as soon as the dialog opens.
			this.txtYear.Select();
			this.txtYear.Focus();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void colorBackground_Enter(object sender, EventArgs e)
		{
			if (sender is C1DateEdit)
			{
				((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
				return;
			}
			if (sender is C1TextBox)
			{
				((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
				return;
			}
			// Combos are tinted through EditorBackColor rather than BackColor.
			if (sender is C1Combo)
			{
				((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void colorBackground_Leave(object sender, EventArgs e)
		{
			if (sender is C1DateEdit)
			{
				((C1TextBox)sender).BackColor = Color.White;
				return;
			}
			if (sender is C1TextBox)
			{
				((C1TextBox)sender).BackColor = Color.White;
				return;
			}
			if (sender is C1Combo)
			{
				((C1Combo)sender).EditorBackColor = Color.White;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void txtYear_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Enter moves focus to OK instead of submitting. Handled stops the key from reaching
			// the text box.
			if (e.KeyChar == '\r')
			{
				this.btnOk.Focus();
				e.Handled = true;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void btnClose_Click(object sender, EventArgs e)
		{
			base.Close();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private bool invalidEntries()
		{
			bool result;
			// Only an empty box is caught here. A value such as "   " passes this check and is
			// rejected later by int.TryParse.
			if (this.txtYear.Text == string.Empty)
			{
				MessageBox.Show("Year field is required", ("Invalid") ?? "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				this.txtYear.Focus();
				result = true;
			}
			else
			{
				result = false;
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void purgeEntriesHandler(int endYear)
		{
			// If the oldest stored year is 2015 and the user entered 2019, the delete is called
			// with (2015, 2019).
			int oldestYear = this.glc.getOldestYear();
			this.glc.deleteGLLedger(oldestYear, endYear);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void btnOk_Click(object sender, EventArgs e)
		{
			if (this.invalidEntries())
			{
				return;
			}
			int endYear;
			// Text such as "20a9" fails the parse, so nothing is deleted.
			if (!int.TryParse(this.txtYear.Text, out endYear))
			{
				MessageBox.Show("Year must be a number", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				this.txtYear.Focus();
				return;
			}
			this.purgeEntriesHandler(endYear);
			// This is reached only if the delete call returns without throwing.
			MessageBox.Show("Entries successfully purged.", ("Success") ?? "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
			base.Close();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void InitializeComponent()
		{
			ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(frmPurgeGLData));
			inputPanelVerifyGLEntriesAccounts = new C1InputPanel();
			btnClose = new C1Button();
			btnOk = new C1Button();
			lblPurgeDataForYEar = new Label();
			lblInfo = new Label();
			lblPleaseNote = new Label();
			txtYear = new C1TextBox();
			inputPanelVerifyGLEntriesAccounts.BeginInit();
			txtYear.BeginInit();
			base.SuspendLayout();
			inputPanelVerifyGLEntriesAccounts.BackColor = Color.Transparent;
			inputPanelVerifyGLEntriesAccounts.BorderColor = Color.Gainsboro;
			inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
			inputPanelVerifyGLEntriesAccounts.Font = new Font("Calibri", 9f);
			inputPanelVerifyGLEntriesAccounts.Location = new Point(20, 33);
			inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
			inputPanelVerifyGLEntriesAccounts.Size = new Size(514, 132);
			inputPanelVerifyGLEntriesAccounts.TabIndex = 151;
			inputPanelVerifyGLEntriesAccounts.TabStop = false;
			btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
			btnClose.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			btnClose.Location = new Point(424, 241);
			btnClose.Name = "btnClose";
			btnClose.Size = new Size(110, 35);
			btnClose.TabIndex = 154;
			btnClose.Text = "Close";
			btnClose.UseVisualStyleBackColor = true;
			btnClose.Click += btnClose_Click;
			btnOk.AutoSizeMode = AutoSizeMode.GrowAndShrink;
			btnOk.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			btnOk.Location = new Point(290, 241);
			btnOk.Name = "btnOk";
			btnOk.Size = new Size(110, 35);
			btnOk.TabIndex = 153;
			btnOk.Text = "&OK";
			btnOk.UseVisualStyleBackColor = true;
			btnOk.Click += btnOk_Click;
			lblPurgeDataForYEar.BackColor = Color.Transparent;
			lblPurgeDataForYEar.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblPurgeDataForYEar.Location = new Point(20, 194);
			lblPurgeDataForYEar.Name = "lblPurgeDataForYEar";
			lblPurgeDataForYEar.Size = new Size(402, 24);
			lblPurgeDataForYEar.TabIndex = 156;
			lblPurgeDataForYEar.Text = "k";
			lblInfo.BackColor = Color.Transparent;
			lblInfo.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblInfo.ForeColor = Color.Firebrick;
			lblInfo.Location = new Point(43, 50);
			lblInfo.Name = "lblInfo";
			lblInfo.Size = new Size(482, 103);
			lblInfo.TabIndex = 160;
			lblInfo.Text = componentResourceManager.GetString("lblInfo.Text");
			lblPleaseNote.AutoSize = true;
			lblPleaseNote.BackColor = Color.Transparent;
			lblPleaseNote.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			lblPleaseNote.Location = new Point(33, 22);
			lblPleaseNote.Name = "lblPleaseNote";
			lblPleaseNote.Size = new Size(77, 15);
			lblPleaseNote.TabIndex = 161;
			lblPleaseNote.Text = "Please Note";
			lblPleaseNote.TextAlign = ContentAlignment.MiddleLeft;
			txtYear.AutoSize = false;
			txtYear.BackColor = Color.White;
			txtYear.BorderStyle = BorderStyle.FixedSingle;
			txtYear.Location = new Point(422, 193);
			txtYear.Name = "txtYear";
			txtYear.Size = new Size(106, 20);
			txtYear.TabIndex = 162;
			txtYear.TabStop = false;
			txtYear.Tag = null;
			txtYear.TextDetached = true;
			txtYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			txtYear.Enter += colorBackground_Enter;
			txtYear.KeyPress += txtYear_KeyPress;
			txtYear.Leave += colorBackground_Leave;
			base.AutoScaleMode = AutoScaleMode.None;
			base.CaptionFont = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			base.ClientSize = new Size(566, 308);
			base.Controls.Add(txtYear);
			base.Controls.Add(lblPleaseNote);
			base.Controls.Add(lblInfo);
			base.Controls.Add(lblPurgeDataForYEar);
			base.Controls.Add(btnClose);
			base.Controls.Add(btnOk);
			base.Controls.Add(inputPanelVerifyGLEntriesAccounts);
			Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			base.FormBorderStyle = FormBorderStyle.FixedSingle;
			base.KeyPreview = true;
			base.MaximizeBox = false;
			base.MinimizeBox = false;
			base.Name = "frmPurgeGLData";
			base.ShowIcon = false;
			base.StartPosition = FormStartPosition.CenterScreen;
			Text = "Purge Ledger Data";
			inputPanelVerifyGLEntriesAccounts.EndInit();
			txtYear.EndInit();
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
