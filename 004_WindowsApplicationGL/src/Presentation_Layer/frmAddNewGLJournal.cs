/*
 * A modal dialog that adds or edits one GL journal record made of an ID and a name. The
 * constructor picks the mode: no argument or id 0 gives a blank add form, a string fixes the ID
 * for a new journal, and a positive id loads that journal through GLController. OK validates the
 * ID, then calls saveJournal or updateJournal depending on idJournal. Every close refreshes the
 * grid of an open frmGLJournals form. Enter acts as Tab, and focused inputs are tinted.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1InputPanel;
using C1.Win.C1Input;
using System.Drawing.Printing;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmAddNewGLJournal : C1RibbonForm
    {
        /// <summary>
        /// The record key being edited: 0 means add mode and a positive value means update mode.
        /// btnOk_Click branches on it, and isTxtJournalIdInvalid uses it to accept a journal's own
        /// unchanged ID.
        /// </summary>
        private long idJournal;

        /// <summary>The journal ID typed (or given) in the dialog.</summary>
        public string JournalID { get { return txtJournalID.Text; } }

        private System.ComponentModel.IContainer components = null;
        private C1InputPanel c1InputPanel1;
        private C1Button btnCancel;
        private C1Button btnOk;
        private Label lblblJournalID;
        private Label lblJournalName;
        private C1TextBox txtJournalName;
        private C1TextBox txtJournalID;

        public frmAddNewGLJournal()
        {
            idJournal = 0;
            InitializeComponent();
        }

        /// <summary>
        /// The caller's ID is shown in a disabled text box, so only the name can be typed.
        /// idJournal stays 0, so OK inserts a new journal rather than updating one.
        /// </summary>
        public frmAddNewGLJournal(string journalID)
        {
            idJournal = 0;
            InitializeComponent();
            initAddEntry(journalID);
        }

        /// <summary>
        /// With id 0 the form behaves like the parameterless constructor, with fields explicitly
        /// blanked. Any other id loads the stored record into the text boxes.
        /// </summary>
        public frmAddNewGLJournal(long id)
        {
            idJournal = 0;
            idJournal = id;
            InitializeComponent();
            if (idJournal == 0)
                initAddEntry();
            else
            {
                initUpdateEntry(idJournal);
            } 
        }

        private void initAddEntry()
        {
            txtJournalID.Text = string.Empty;
            txtJournalName.Text = string.Empty;
            txtJournalID.Select();
        }

        private void initAddEntry(string journalID)
        {
            txtJournalID.Enabled = false;
            txtJournalID.Text = journalID;
            txtJournalName.Text = string.Empty;
            txtJournalID.Select();
        }

        /// <summary>
        /// The record is fetched by key and copied into the text boxes. If its ID is one of the
        /// built-in codes, the ID box is disabled, so only the name of those journals can be
        /// changed.
        /// </summary>
        private void initUpdateEntry(long idJournal)
        {
            GLController thisGLController = new GLController();
            JournalTable thisJournal = thisGLController.populateJournal(idJournal);

            txtJournalID.Text = thisJournal.journalID;
            txtJournalName.Text = thisJournal.journalName;

            if (journalDefaultValues(thisJournal.journalID) == true)
                txtJournalID.Enabled = false;
        }

        /// <summary>
        /// The match is exact and case-sensitive against four fixed codes, so "pj" returns false
        /// and stays editable.
        /// </summary>
        private bool journalDefaultValues(string journalId)
        {
            if (journalId.Equals("PJ"))
                return true;
            else if (journalId.Equals("SJ"))
                return true;
            else if (journalId.Equals("CR"))
                return true;
            else if (journalId.Equals("CP"))
                return true;
            else
                return false;
        }

        /// <summary>
        /// Each character must be one of the ten ASCII digits, so "1A" returns false at 'A'. An
        /// empty string returns true, which is why the caller tests for empty first.
        /// </summary>
        private bool isDigitsOnly(string str)
        {
            const string alphanumeric = "0123456789";

            foreach (char c in str)
            {
                if (!alphanumeric.Contains(c))
                    return false;
            }

            return true;
        }

        /// <summary>
        /// The checks run in order (empty, non-digit, longer than two, duplicate) and stop at the
        /// first failure. Each failure shows a message, refocuses the ID box and returns true.
        /// Length is only capped, so "5" passes and "123" fails.
        /// </summary>
        private bool isTxtJournalIdInvalid()
        {
            if (txtJournalID.Text.Equals(string.Empty))
            {
                MessageBox.Show("Type a 2 digit account ID before saving.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtJournalID.Focus();
                return true;
            }
            else
                if (!isDigitsOnly(txtJournalID.Text))
                {
                    MessageBox.Show("Account Id must be a 2 digit number only.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    txtJournalID.Focus();
                    return true;
                }
                else if (txtJournalID.Text.Length > 2)
                {
                    MessageBox.Show("Account Id must consist of a 2 digit number.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    txtJournalID.Focus();
                    return true;
                }
                else
                    if (idAlreadyExists())
                    {
                        // In update mode the journal's own unchanged ID is accepted, so it does not
                        // block its save; an ID another journal has is refused.
                        if (idJournal > 0 && new GLController().populateJournal(idJournal).journalID == txtJournalID.Text)
                            return false;
                        else
                        {
                            MessageBox.Show("The account ID already exists. Type another 2 digit account ID.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtJournalID.Focus();
                            return true;
                        }
                    }
                    else
                        return false;
        }

        /// <summary>
        /// Every journal is loaded and searched for an exact text match. In update mode the
        /// journal's own ID counts as existing, and the caller accepts that case.
        /// </summary>
        private bool idAlreadyExists()
        {
            GLController thisGLController = new GLController();
            List<JournalTable> journalList = thisGLController.populateJournal();

            if (journalList.Count == 0)
                return false;
            else
            {
                JournalTable journal = journalList.Find(i => i.journalID == txtJournalID.Text);

                if (journal == null)
                    return false;
                else
                    return true;
            }
        }

        /// <summary>
        /// True means the input was rejected and the save must not proceed, which is the opposite
        /// sense of the method name.
        /// </summary>
        private bool verifyInput()
        {
            if (isTxtJournalIdInvalid())
                return true;

            return false;
        }

        /// <summary>
        /// DialogResult is set to OK before Close so that a ShowDialog caller can tell a saved add
        /// from a cancel.
        /// </summary>
        private void saveAddedEntry()
        {
            JournalTable thisJournal = new JournalTable();
            GLController thisGLController = new GLController();

            thisJournal.journalID = txtJournalID.Text;
            thisJournal.journalName = txtJournalName.Text;

            thisGLController.saveJournal(thisJournal);

            if (Application.OpenForms["frmGLJournals"] != null)
                ((frmGLJournals)Application.OpenForms["frmGLJournals"]).populateGrdJournals();

            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        private void saveUpdatedEntry()
        {
            GLController thisGLController = new GLController();
            JournalTable thisJournal = new JournalTable();

            thisJournal.journalID = txtJournalID.Text;
            thisJournal.journalName = txtJournalName.Text;
            // The key identifies which record updateJournal changes, because journalID itself may
            // have been edited. This path closes without setting DialogResult.
            thisJournal.id = idJournal;

            thisGLController.updateJournal(thisJournal);

            this.Close();
           
        }

        /// <summary>
        /// A carriage return is replaced by a Tab keystroke, moving focus along the tab order from
        /// ID (0) to name (1) to OK (3). Handled stops the original character from reaching the
        /// text box.
        /// </summary>
        private void txtBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// The list form is found by its Name in OpenForms. This runs from FormClosing on every
        /// close, including Cancel and after an update, so its grid reflects any save.
        /// </summary>
        private void formClosed()
        {
            if (Application.OpenForms["frmGLJournals"] != null)
                ((frmGLJournals)Application.OpenForms["frmGLJournals"]).populateGrdJournals();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // A rejected input has already shown its message, so the dialog just stays open for
            // correction.
            if (verifyInput())
                return;

            if (idJournal == 0)
            {
                saveAddedEntry();
            }
            else if (idJournal > 0)
            {
                saveUpdatedEntry();
            }
        }

        private void frmAddNewGLJournal_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }

        /// <summary>
        /// The background is tinted while a control has focus. Of these, only the two C1TextBoxes
        /// are wired to this handler here; a sender of any other type is left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is DateTimePicker)
            {
                ((DateTimePicker)sender).BackColor = Color.BlanchedAlmond;
            }
            else
                if (sender is C1TextBox)
                {
                    ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
                }
                else
                    if (sender is C1Combo)
                    {
                        ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
                    }
        }

        /// <summary>
        /// Restores the white background set aside by colorBackground_Enter when focus leaves.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is DateTimePicker)
            {
                ((DateTimePicker)sender).BackColor = Color.White;
            }
            else
                if (sender is C1TextBox)
                {
                    ((C1TextBox)sender).BackColor = Color.White;
                }
                else
                    if (sender is C1Combo)
                    {
                        ((C1Combo)sender).EditorBackColor = Color.White;
                    }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The TabIndex values set here define the field order that the Enter-as-Tab handler
        /// follows.
        /// </summary>
        private void InitializeComponent()
        {
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblblJournalID = new System.Windows.Forms.Label();
            this.lblJournalName = new System.Windows.Forms.Label();
            this.txtJournalName = new C1.Win.C1Input.C1TextBox();
            this.txtJournalID = new C1.Win.C1Input.C1TextBox();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJournalName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJournalID)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(12, 26);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(458, 100);
            this.c1InputPanel1.TabIndex = 11;
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(360, 138);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 4;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(240, 138);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 3;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblblJournalID
            // 
            this.lblblJournalID.AutoSize = true;
            this.lblblJournalID.BackColor = System.Drawing.Color.Transparent;
            this.lblblJournalID.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblblJournalID.Location = new System.Drawing.Point(36, 49);
            this.lblblJournalID.Name = "lblblJournalID";
            this.lblblJournalID.Size = new System.Drawing.Size(63, 15);
            this.lblblJournalID.TabIndex = 32;
            this.lblblJournalID.Text = "Journal ID:";
            // 
            // lblJournalName
            // 
            this.lblJournalName.AutoSize = true;
            this.lblJournalName.BackColor = System.Drawing.Color.Transparent;
            this.lblJournalName.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblJournalName.Location = new System.Drawing.Point(36, 82);
            this.lblJournalName.Name = "lblJournalName";
            this.lblJournalName.Size = new System.Drawing.Size(85, 15);
            this.lblJournalName.TabIndex = 33;
            this.lblJournalName.Text = "Journal Name:";
            // 
            // txtJournalName
            // 
            this.txtJournalName.AutoSize = false;
            this.txtJournalName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtJournalName.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtJournalName.Location = new System.Drawing.Point(129, 82);
            this.txtJournalName.Name = "txtJournalName";
            this.txtJournalName.Size = new System.Drawing.Size(303, 22);
            this.txtJournalName.TabIndex = 1;
            this.txtJournalName.Tag = null;
            this.txtJournalName.TextDetached = true;
            this.txtJournalName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtJournalName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtJournalName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtJournalName.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtJournalID
            // 
            this.txtJournalID.AutoSize = false;
            this.txtJournalID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtJournalID.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtJournalID.Location = new System.Drawing.Point(129, 49);
            this.txtJournalID.Name = "txtJournalID";
            this.txtJournalID.Size = new System.Drawing.Size(113, 22);
            this.txtJournalID.TabIndex = 0;
            this.txtJournalID.Tag = null;
            this.txtJournalID.TextDetached = true;
            this.txtJournalID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtJournalID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtJournalID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtJournalID.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // frmAddNewGLJournal
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(483, 190);
            this.Controls.Add(this.txtJournalID);
            this.Controls.Add(this.txtJournalName);
            this.Controls.Add(this.lblJournalName);
            this.Controls.Add(this.lblblJournalID);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.c1InputPanel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewGLJournal";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Add New Journal";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmAddNewGLJournal_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJournalName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJournalID)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

    }
}
