/*
 * Collects the as-of date and two print flags for the comparative cash flow statement report, then
 * prepares the report when Ok is pressed. The constructor builds the controls, loads the year-end
 * close and GL setup records through the shared controller, and clears the date. On Ok, the
 * handler first checks that subtotal accounts exist, then validates the date and packs the choices
 * into a ReportOptions. It then runs the year-end close for that date and, if setup asks for it,
 * warns about AP/AR/PR entries not yet posted to GL. Finally it builds the report form, passing
 * custom report info when there is some.
 */
using WindowsApplication_GL.Business_Layer;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;

using C1.Win.C1InputPanel;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmCashFlowStatementComparativeReportOptions : C1RibbonForm
    {
        /// <summary>
        /// Single controller used for setup loading, the accounts check and the unposted-entry
        /// counts.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Filled once by initData during construction and read by yearEndClose.
        /// </summary>
        GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Also filled by initData; btnOk_Click reads checkUnpostedItems from it, so it must be
        /// loaded before Ok is pressed.
        /// </summary>
        GLSetupTable glSetup = null;
        private System.ComponentModel.IContainer components = null;
        private C1Button btnClose;
        private C1Button btnOk;
        private C1DateEdit dateAsOf;
        private C1CheckBox chkBoxPrintCoverSheet;
        private Label lblReportOptions;
        private Label lblAsOfDate;
        private C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private C1CheckBox chkBoxPrintDisclaimerLetter;

        public frmCashFlowStatementComparativeReportOptions()
        {
            // Must run first so that dateAsOf exists before initFormControllers clears it.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // Replaces the date set by the designer so the field opens empty and the user must
            // pick a date.
            dateAsOf.Value = DBNull.Value;
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        bool isTheDateValid()
        {
            // Only an empty field is rejected here; the text is parsed later by Convert.ToDateTime
            // in btnOk_Click.
            if (dateAsOf.Text == "")
            {
                MessageBox.Show(CustomMessages.MSG_VALIDAITION_EMPTY_FILTER_DATE_DATA_INVALIDE);
                dateAsOf.Focus();
                return false;
            }
            return true;
        }

        bool verifyFormEntries()
        {
            if (!isTheDateValid()) return false;

            return true;
        }

        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;

            // The fixed date token always comes first, and each checked flag is appended after a
            // comma. With both boxes checked the result is "Date
            // UpToDate(),PrintCoverSheet,PrintDisclaimerLetter".
            optionsChosen = "Date UpToDate()";

            if (chkBoxPrintCoverSheet.Checked)
            {
                optionsChosen += ",PrintCoverSheet";
            }

            if (chkBoxPrintDisclaimerLetter.Checked)
            {
                optionsChosen += ",PrintDisclaimerLetter";
            }

            return optionsChosen;
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Date and text boxes get BackColor, but the combo needs EditorBackColor; any other
            // control type is left unchanged.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Undoes colorBackground_Enter, resetting the same property on each control type to
            // white.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        private void dateAsOf_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // After a date is picked from the calendar, focus moves to the next control, as Enter
            // does in dateAsOf_KeyPress.
            SendKeys.Send("\t");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("\t");
                e.Handled = true;//Prevent default beep sound
            }
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            // December year-end: only an end date in the current year is checked, and it passes
            // when the last close falls in that year or the year before. For example, today in
            // 2024 with end date 2024-05-01 passes if the close is in 2023 and fails if it is in
            // 2022; an end date in 2023 falls through to true.
            int internalYearBase = DateTime.Today.Year;
            if (glSetup.businessYearEnd == "December")
            {
                if (userOptions.endDate.Value.Year == internalYearBase)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                    return false;
                }
            }
            else
            {
                // Other year-ends: the end date is moved to its month's last day and one year is
                // subtracted. For example, 2023-03-15 becomes 2022-03-31, which passes against a
                // close on 2022-06-30 and fails against one on 2022-01-31.
                DateTime newDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int compareDates = DateTime.Compare(newDate.AddYears(-1), glYearEndClose.date.Value);
                if (compareDates >= 0)//means not <
                    return false;
            }
            return true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {                    
            // This check runs before the date is validated, so an empty account table blocks the
            // report even when the form is filled in.
            if (glc.glRoaEmpty())//if there is no accounts in the glr_accts_roa (for subtotal settings)
            {
                MessageBox.Show(CustomMessages.MSG_PROCESS_CANNOT_COMPLETE_ACCOUNTS_ROA_EMPTY, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            else
            {
                if (!verifyFormEntries()) return;
                ReportOptions userOptions = new ReportOptions();
                userOptions.optionsChosen = getTheOptionsChosen();
                userOptions.reportName = "frmCashFlowStatementComparativeReportOptions";
                userOptions.endDate = Convert.ToDateTime(dateAsOf.Text);

                AlneRel alneRel = new AlneRel();
                // Runs before the unposted-entry prompt, so it has already happened even if the
                // user then cancels.
                alneRel.yearEndClose((DateTime)userOptions.endDate);
                if (glSetup.checkUnpostedItems)
                {
                    // True means the user chose Cancel in the warning, so no report is built.
                    if (CheckUnpostedFromModulesHandler()) return;
                }

                GLCustomReportInfo glcustomReportInfo = alneRel.GetGLCustomReportXmlInfo(7);
                frmReportCashFlowStatementComparative reportCashFlowStatementComparative = null;
                // Without custom report info the report form is built with the options alone.
                if (glcustomReportInfo == null)
                    reportCashFlowStatementComparative = new frmReportCashFlowStatementComparative(userOptions);
                else
                    reportCashFlowStatementComparative = new frmReportCashFlowStatementComparative(userOptions, glcustomReportInfo);    
            }
        }

        //Util INTERMOD BEGIN UNPOSTED TRANSACTIONS
        private bool CheckUnpostedFromModulesHandler()
        {
            int countAPEntriesNotPostedToGL = 0;
            int countAREntriesNotPostedToGL = 0;
            int countPREntriesNotPostedToGL = 0;
            string results = string.Empty;
            string message = "";

            countAPEntriesNotPostedToGL = CheckForAPUnpostedEntries();

            countAREntriesNotPostedToGL = CheckForARUnpostedEntries();

            countPREntriesNotPostedToGL = CheckForPRUnpostedEntries();

            // The pairs are tested after the triple, so the most specific combination wins. The
            // else branch is reached only when at most one count is positive.
            if (countAPEntriesNotPostedToGL > 0 && countAREntriesNotPostedToGL > 0 && countPREntriesNotPostedToGL > 0)
                results = "AP, AR, and PR";
            else if (countAPEntriesNotPostedToGL > 0 && countAREntriesNotPostedToGL > 0)
                results = "AP and AR";
            else if (countAPEntriesNotPostedToGL > 0 && countPREntriesNotPostedToGL > 0)
                results = "AP and PR";
            else if (countAREntriesNotPostedToGL > 0 && countPREntriesNotPostedToGL > 0)
                results = "AR and PR";
            else
            {
                if (countAPEntriesNotPostedToGL > 0)
                    results = "AP";

                if (countAREntriesNotPostedToGL > 0)
                    results = "AR";

                if (countPREntriesNotPostedToGL > 0)
                    results = "PR";
            }

            // An empty result means no module has unposted entries, so there is no prompt and
            // generation goes on. After the warning, OK also goes on, and only Cancel returns
            // true.
            if (results != string.Empty)
            {
                message = CustomMessages.VALIDATE_MODULES_INTERMOD_WARNING_FUNC();
                message += results + " modules. Please check the system integrity before any generation.\n";
                DialogResult dialogResult = MessageBox.Show(message, CustomMessages.MSG_INTERMOD_CAPTION, MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                if (dialogResult == DialogResult.Cancel)
                {
                    return true;
                }
            }

            return false;
        }

        private int CheckForAPUnpostedEntries()
        {
            return glc.APEntriesNotPostedToGL();
        }

        private int CheckForARUnpostedEntries()
        {
            return glc.AREntriesNotPostedToGL();
        }

        private int CheckForPRUnpostedEntries()
        {
            return glc.PREntriesNotPostedToGL();
        }
        //Util INTERMOD END

        protected override void Dispose(bool disposing)
        {
            // The usual designer cleanup of the components container before the base form is
            // disposed.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Wires the Close button to btnCancel_Click and hooks the date control's focus, key and
        /// drop-down events. The date set here is cleared afterwards by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();


            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.chkBoxPrintDisclaimerLetter = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Arial", 9F);
            this.btnClose.Location = new System.Drawing.Point(280, 223);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 130;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Arial", 9F);
            this.btnOk.Location = new System.Drawing.Point(164, 223);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 129;
            this.btnOk.Text = "Ok";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new EventHandler(btnOk_Click);
            //
            // dateAsOf
            // 
            this.dateAsOf.AutoSize = false;
            this.dateAsOf.BackColor = System.Drawing.Color.White;
            this.dateAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateAsOf.Calendar.Font = new System.Drawing.Font("Arial", 8F);
            this.dateAsOf.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DisplayFormat.EmptyAsNull = true;
            this.dateAsOf.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.FormatType) 
            | C1.Win.C1Input.FormatInfoInheritFlags.Trim) 
            | C1.Win.C1Input.FormatInfoInheritFlags.Alignment)));
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.FormatType) 
            | C1.Win.C1Input.FormatInfoInheritFlags.Trim) 
            | C1.Win.C1Input.FormatInfoInheritFlags.Alignment)));
            this.dateAsOf.Font = new System.Drawing.Font("Arial", 9F);
            this.dateAsOf.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.Location = new System.Drawing.Point(239, 65);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new System.Drawing.Size(106, 20);
            this.dateAsOf.TabIndex = 123;
            this.dateAsOf.Tag = null;
            this.dateAsOf.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateAsOf.VisibleButtons = DropDownControlButtonFlags.DropDown;
            this.dateAsOf.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DropDownClosed += new DropDownClosedEventHandler(dateAsOf_DropDownClosed);
            this.dateAsOf.Enter += new System.EventHandler(colorBackground_Enter);
            this.dateAsOf.KeyPress += new KeyPressEventHandler(dateAsOf_KeyPress);
            this.dateAsOf.Leave += new System.EventHandler(colorBackground_Leave);

            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Arial", 9F);
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(71, 109);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(207, 20);
            this.chkBoxPrintCoverSheet.TabIndex = 128;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet?";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Arial", 9F);
            this.lblReportOptions.Location = new System.Drawing.Point(49, 24);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 132;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Arial", 9F);
            this.lblAsOfDate.Location = new System.Drawing.Point(67, 65);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(191, 20);
            this.lblAsOfDate.TabIndex = 131;
            this.lblAsOfDate.Text = "AS OF: ";
            // 
            // InputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Arial", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(36, 33);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 171);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 124;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // chkBoxPrintDisclaimerLetter
            // 
            this.chkBoxPrintDisclaimerLetter.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintDisclaimerLetter.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintDisclaimerLetter.Font = new System.Drawing.Font("Arial", 9F);
            this.chkBoxPrintDisclaimerLetter.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintDisclaimerLetter.Location = new System.Drawing.Point(71, 147);
            this.chkBoxPrintDisclaimerLetter.Name = "chkBoxPrintDisclaimerLetter";
            this.chkBoxPrintDisclaimerLetter.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintDisclaimerLetter.Size = new System.Drawing.Size(233, 20);
            this.chkBoxPrintDisclaimerLetter.TabIndex = 133;
            this.chkBoxPrintDisclaimerLetter.Text = "Print Disclaimer letter?";
            this.chkBoxPrintDisclaimerLetter.UseVisualStyleBackColor = true;
            this.chkBoxPrintDisclaimerLetter.Value = null;
            this.chkBoxPrintDisclaimerLetter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmCashFlowStatementComparativeReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(435, 286);
            this.Controls.Add(this.chkBoxPrintDisclaimerLetter);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCashFlowStatementComparativeReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Cash Flow Statement";
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
