/*
 * Builds a fixed-size end-of-month processing dialog from designer code, then resets its inputs:
 * the current COA date box is cleared and disabled, the as-of box is cleared and asked for focus,
 * and the skip-master-table check box starts checked. Two shared handlers tint an entry box while
 * it has focus and turn it white again on leave. The form has no control box, so its Cancel
 * button, which closes the form, is the visible way out.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

using C1.Win.C1Input;
using C1.Win.C1List;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmEndOfMonthProcessing : System.Windows.Forms.Form
    {
        /// <summary>
        /// Stays null here because InitializeComponent never assigns it, which is why Dispose
        /// checks it before use.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblCurrentCOADate;
        private System.Windows.Forms.Label lblCashAccountNumber;
        private C1.Win.C1Input.C1Label lblInfo;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetCOADate;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.Label lblProcessGL;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.Label lblProcessing;
        private System.Windows.Forms.Label lblMonth;
        private System.Windows.Forms.Label lblDepartment;
        private System.Windows.Forms.Label lblCompleted;
        private C1.Win.C1Input.C1TextBox txtCurrentCoaDate;
        private C1.Win.C1Input.C1TextBox txtProcessGLAsOf;
        private C1.Win.C1Input.C1TextBox txtProgressBar;
        private C1.Win.C1Input.C1CheckBox chkSkipMasterTable;

        //-------------------------------------------------------------------------------
        // Constructor
        //-------------------------------------------------------------------------------
        public frmEndOfMonthProcessing()
        {
            // InitializeComponent must run first, because initFormControllers writes to the
            // controls it creates; in the reverse order those fields would still be null.
            InitializeComponent();
            initFormControllers();
        }
        //-------------------------------------------------------------------------------
        private void initFormControllers()
        {
            this.txtCurrentCoaDate.Text = string.Empty;
            // A disabled control cannot take focus, so the Enter and Leave tint handlers do not
            // fire for this box while it stays disabled.
            this.txtCurrentCoaDate.Enabled = false;

            this.txtProcessGLAsOf.Text = string.Empty;
            this.txtProcessGLAsOf.Focus();

            // Set here because the designer leaves the check box's Value null.
            this.chkSkipMasterTable.Checked = true;
        }
        #region Form Controller
        /// <summary>
        /// One Enter handler serves both entry text boxes; it picks the property to set from the
        /// sender's type, and any sender that is not one of the three listed types is left
        /// unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
        }
        //...............................................................................
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Sets a fixed white rather than the color the control had before Enter, so a box
            // given another back color in the designer comes back white.
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
        }
        //...............................................................................
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }//...............................................................................
        private void updateGlMaster()
        {
        }
        //..............................................................................
        private void btnOk_Click(object sender, EventArgs e)
        {
            GLController glController = new GLController();
        }
        //..............................................................................
        protected override void Dispose(bool disposing)
        {
            // The child controls are disposed through base.Dispose because they sit in Controls.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code
        /// <summary>
        /// Layout is suspended, and each ISupportInitialize control is wrapped in BeginInit and
        /// EndInit, so properties are applied together at the end. Controls.Add order sets z-order:
        /// the two panels are added after the labels and boxes that overlap them, so they are drawn
        /// behind those controls.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmEndOfMonthProcessing));
            this.lblCurrentCOADate = new System.Windows.Forms.Label();
            this.lblCashAccountNumber = new System.Windows.Forms.Label();
            this.lblInfo = new C1.Win.C1Input.C1Label();
            this.inputPanelSetCOADate = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblProcessGL = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblProcessing = new System.Windows.Forms.Label();
            this.lblMonth = new System.Windows.Forms.Label();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.lblCompleted = new System.Windows.Forms.Label();
            this.txtCurrentCoaDate = new C1.Win.C1Input.C1TextBox();
            this.txtProcessGLAsOf = new C1.Win.C1Input.C1TextBox();
            this.txtProgressBar = new C1.Win.C1Input.C1TextBox();
            this.chkSkipMasterTable = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.lblInfo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentCoaDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProcessGLAsOf)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProgressBar)).BeginInit();
            this.SuspendLayout();
            // 
            // lblCurrentCOADate
            // 
            this.lblCurrentCOADate.AutoSize = true;
            this.lblCurrentCOADate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblCurrentCOADate.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCurrentCOADate.Location = new System.Drawing.Point(50, 231);
            this.lblCurrentCOADate.Name = "";
            this.lblCurrentCOADate.Size = new System.Drawing.Size(225, 22);
            this.lblCurrentCOADate.TabIndex = 121;
            this.lblCurrentCOADate.Text = "";
            // 
            // lblCashAccountNumber
            // 
            this.lblCashAccountNumber.AutoSize = true;
            this.lblCashAccountNumber.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblCashAccountNumber.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccountNumber.Location = new System.Drawing.Point(50, 22);
            this.lblCashAccountNumber.Name = "";
            this.lblCashAccountNumber.Size = new System.Drawing.Size(211, 22);
            this.lblCashAccountNumber.TabIndex = 120;
            this.lblCashAccountNumber.Text = "";
            // 
            // lblInfo
            // 
            this.lblInfo.AutoSize = true;
            this.lblInfo.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblInfo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblInfo.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInfo.ForeColor = System.Drawing.Color.Black;
            this.lblInfo.Location = new System.Drawing.Point(54, 53);
            this.lblInfo.Name = "";
            this.lblInfo.Size = new System.Drawing.Size(608, 134);
            this.lblInfo.TabIndex = 119;
            this.lblInfo.Tag = null;
            this.lblInfo.Text = resources.GetString("");
            this.lblInfo.TextDetached = true;
            this.lblInfo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetCOADate
            // 
            this.inputPanelSetCOADate.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.inputPanelSetCOADate.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.inputPanelSetCOADate.BorderThickness = 1;
            this.inputPanelSetCOADate.Font = new System.Drawing.Font("", 9F);
            this.inputPanelSetCOADate.Location = new System.Drawing.Point(30, 29);
            this.inputPanelSetCOADate.Name = "";
            this.inputPanelSetCOADate.Size = new System.Drawing.Size(654, 175);
            this.inputPanelSetCOADate.TabIndex = 122;
            this.inputPanelSetCOADate.TabStop = false;
            // 
            // btnCancel
            // 
            this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCancel.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(566, 472);
            this.btnCancel.Name = "";
            this.btnCancel.Size = new System.Drawing.Size(118, 47);
            this.btnCancel.TabIndex = 124;
            this.btnCancel.Text = "";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.btnCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(424, 472);
            this.btnOk.Name = "";
            this.btnOk.Size = new System.Drawing.Size(118, 47);
            this.btnOk.TabIndex = 123;
            this.btnOk.Text = "";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.btnOk.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblProcessGL
            // 
            this.lblProcessGL.AutoSize = true;
            this.lblProcessGL.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblProcessGL.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblProcessGL.Location = new System.Drawing.Point(50, 274);
            this.lblProcessGL.Name = "";
            this.lblProcessGL.Size = new System.Drawing.Size(218, 22);
            this.lblProcessGL.TabIndex = 125;
            this.lblProcessGL.Text = "";
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.c1InputPanel1.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(30, 337);
            this.c1InputPanel1.Name = "";
            this.c1InputPanel1.Size = new System.Drawing.Size(654, 105);
            this.c1InputPanel1.TabIndex = 126;
            this.c1InputPanel1.TabStop = false;
            // 
            // lblProcessing
            // 
            this.lblProcessing.AutoSize = true;
            this.lblProcessing.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblProcessing.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblProcessing.Location = new System.Drawing.Point(50, 326);
            this.lblProcessing.Name = "";
            this.lblProcessing.Size = new System.Drawing.Size(99, 22);
            this.lblProcessing.TabIndex = 127;
            this.lblProcessing.Text = "";
            // 
            // lblMonth
            // 
            this.lblMonth.AutoSize = true;
            this.lblMonth.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblMonth.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMonth.Location = new System.Drawing.Point(59, 356);
            this.lblMonth.Name = "";
            this.lblMonth.Size = new System.Drawing.Size(64, 22);
            this.lblMonth.TabIndex = 128;
            this.lblMonth.Text = "";
            // 
            // lblDepartment
            // 
            this.lblDepartment.AutoSize = true;
            this.lblDepartment.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblDepartment.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(270, 356);
            this.lblDepartment.Name = "";
            this.lblDepartment.Size = new System.Drawing.Size(108, 22);
            this.lblDepartment.TabIndex = 129;
            this.lblDepartment.Text = "";
            // 
            // lblCompleted
            // 
            this.lblCompleted.AutoSize = true;
            this.lblCompleted.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lblCompleted.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompleted.Location = new System.Drawing.Point(519, 356);
            this.lblCompleted.Name = "";
            this.lblCompleted.Size = new System.Drawing.Size(113, 22);
            this.lblCompleted.TabIndex = 130;
            this.lblCompleted.Text = "";
            // 
            // txtCurrentCoaDate
            // 
            this.txtCurrentCoaDate.AutoSize = false;
            this.txtCurrentCoaDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCurrentCoaDate.Location = new System.Drawing.Point(325, 229);
            this.txtCurrentCoaDate.Name = "";
            this.txtCurrentCoaDate.Size = new System.Drawing.Size(124, 27);
            this.txtCurrentCoaDate.TabIndex = 131;
            this.txtCurrentCoaDate.Tag = null;
            this.txtCurrentCoaDate.TextDetached = true;
            this.txtCurrentCoaDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCurrentCoaDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCurrentCoaDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtProcessGLAsOf
            // 
            this.txtProcessGLAsOf.AutoSize = false;
            this.txtProcessGLAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtProcessGLAsOf.Location = new System.Drawing.Point(325, 272);
            this.txtProcessGLAsOf.Name = "";
            this.txtProcessGLAsOf.Size = new System.Drawing.Size(124, 27);
            this.txtProcessGLAsOf.TabIndex = 132;
            this.txtProcessGLAsOf.Tag = null;
            this.txtProcessGLAsOf.TextDetached = true;
            this.txtProcessGLAsOf.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtProcessGLAsOf.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtProcessGLAsOf.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtProgressBar
            // 
            this.txtProgressBar.AutoSize = false;
            this.txtProgressBar.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.txtProgressBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtProgressBar.Location = new System.Drawing.Point(54, 390);
            this.txtProgressBar.Name = "";
            this.txtProgressBar.Size = new System.Drawing.Size(608, 20);
            this.txtProgressBar.TabIndex = 133;
            this.txtProgressBar.Tag = null;
            this.txtProgressBar.TextDetached = true;
            this.txtProgressBar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkSkipMasterTable
            // 
            this.chkSkipMasterTable.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkSkipMasterTable.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkSkipMasterTable.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkSkipMasterTable.Location = new System.Drawing.Point(30, 472);
            this.chkSkipMasterTable.Name = "";
            this.chkSkipMasterTable.Size = new System.Drawing.Size(238, 31);
            this.chkSkipMasterTable.TabIndex = 134;
            this.chkSkipMasterTable.Text = "";
            this.chkSkipMasterTable.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkSkipMasterTable.UseVisualStyleBackColor = false;
            this.chkSkipMasterTable.Value = null;
            // 
            // frmEndOfMonthProcessing
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.ClientSize = new System.Drawing.Size(716, 531);
            this.ControlBox = false;
            this.Controls.Add(this.chkSkipMasterTable);
            this.Controls.Add(this.txtProgressBar);
            this.Controls.Add(this.txtProcessGLAsOf);
            this.Controls.Add(this.txtCurrentCoaDate);
            this.Controls.Add(this.lblCompleted);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.lblMonth);
            this.Controls.Add(this.lblProcessing);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.lblProcessGL);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblCurrentCOADate);
            this.Controls.Add(this.lblCashAccountNumber);
            this.Controls.Add(this.lblInfo);
            this.Controls.Add(this.inputPanelSetCOADate);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "";
            this.Text = "";
            ((System.ComponentModel.ISupportInitialize)(this.lblInfo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentCoaDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProcessGLAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProgressBar)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
