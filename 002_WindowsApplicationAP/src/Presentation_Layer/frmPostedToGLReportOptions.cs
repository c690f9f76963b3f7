/*
 * Collects a date range for the Posted-To-GL report and passes it on to build that report. Both
 * date editors start blank. Pressing Enter, or closing the calendar drop-down, moves focus from
 * the start date to the end date and then to OK. OK runs the validation chain verifyFormEntries →
 * isTheDateValid and stops at the first problem it finds. If all checks pass, it fills a
 * PostedToGLReportOptions and constructs rptPostedToGL with it. Cancel only closes the form.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using WindowsApplication_AP.Business_Layer;
using System.Data.SqlClient;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmPostedToGLReportOptions : C1RibbonForm
    {
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1Input.C1DateEdit endingDate;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit startingDate;
        private System.Windows.Forms.Label lblAgingReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;

        public frmPostedToGLReportOptions() : base()
        { InitializeComponent(); initForm(); }

        public void initForm()
        {
            // Setting DBNull leaves both editors empty, replacing the DateTime(0) set by the
            // designer, so the empty-text checks in isTheDateValid apply until the user picks
            // dates.
            this.startingDate.Value = DBNull.Value;
            this.endingDate.Value = DBNull.Value;
            startingDate.Select();
        }

        /// <summary>
        /// Rebuilds the value from its year, month and day only, dropping any time of day. For
        /// example, 5 March 14:30 becomes 5 March 00:00, so the range check compares whole calendar
        /// days.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = Convert.ToDateTime(date.Value).Year;
            month = Convert.ToDateTime(date.Value).Month;
            day = Convert.ToDateTime(date.Value).Day;
            return new DateTime(year, month, day);
        }

        private Boolean isTheDateValid()
        {
            if (startingDate.Text == "")
            {
                MessageBox.Show("Please input the starting date.");
                startingDate.Focus();
                return false;
            }
            if (endingDate.Text == "")
            {
                MessageBox.Show("Please input the ending date.");
                endingDate.Focus();
                return false;
            }
            // A positive result means the start is later than the end. Equal dates pass, so a
            // single-day range is accepted.
            if (DateTime.Compare(convertToDateTime(startingDate), convertToDateTime(endingDate)) > 0)
            {
                MessageBox.Show("End date can't be less than the start date.");
                endingDate.Focus();
                return false;
            }
            return true;
        }

        private Boolean verifyFormEntries()
        {
            if (isTheDateValid()) return true;
            return false;
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            if (!verifyFormEntries()) return;
            PostedToGLReportOptions reportOptions = new PostedToGLReportOptions();
            // These dates are parsed from the displayed text with the current culture, not read
            // from Value, so the long date format shown must be parseable.
            reportOptions.startDate = Convert.ToDateTime(startingDate.Text);
            reportOptions.endDate = Convert.ToDateTime(endingDate.Text);
            rptPostedToGL report = new rptPostedToGL(reportOptions);
        }

        private void startingDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            endingDate.Focus();
        }

        private void startingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter. Marking it handled keeps the editor from processing the key
            // after focus has moved.
            if (e.KeyChar == 13)
            {
                endingDate.Focus();
                e.Handled = true;
            }
        }

        private void endingDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            btnOk.Focus();
        }

        private void endingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Same Enter handling as the start date, but it advances focus to OK.
            if (e.KeyChar == 13)
            {
                btnOk.Focus();
                e.Handled = true;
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

        private void InitializeComponent()
        {
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblAgingReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            this.SuspendLayout();
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.AutoSize = true;
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(66, 123);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(75, 15);
            this.lblEndingDate.TabIndex = 142;
            this.lblEndingDate.Text = "&Ending Date:";
            // 
            // endingDate
            // 
            this.endingDate.AutoSize = false;
            this.endingDate.BackColor = System.Drawing.Color.White;
            this.endingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.endingDate.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.endingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.endingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.endingDate.DisplayFormat.EmptyAsNull = true;
            this.endingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.endingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.FormatType | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowNullText)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowOffset)));
            this.endingDate.EditFormat.EmptyAsNull = true;
            this.endingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.endingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.FormatType | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowNullText)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowOffset)));
            this.endingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.endingDate.Location = new System.Drawing.Point(192, 124);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 141;
            this.endingDate.Tag = null;
            this.endingDate.Value = new System.DateTime(((long)(0)));
            this.endingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.endingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.endingDate_DropDownClosed);
            this.endingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endingDate_KeyPress);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(325, 250);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(114, 37);
            this.btnCancel.TabIndex = 140;
            this.btnCancel.Text = "&Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(195, 250);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(114, 37);
            this.btnOk.TabIndex = 139;
            this.btnOk.Text = "&OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // startingDate
            // 
            this.startingDate.AutoSize = false;
            this.startingDate.BackColor = System.Drawing.Color.White;
            this.startingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.startingDate.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.startingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.startingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.startingDate.DisplayFormat.EmptyAsNull = true;
            this.startingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.startingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.FormatType | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowNullText)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowOffset)));
            this.startingDate.EditFormat.EmptyAsNull = true;
            this.startingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.startingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.FormatType | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowNullText)
                            | C1.Win.C1Input.FormatInfoInheritFlags.ShowOffset)));
            this.startingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateFormat;
            this.startingDate.Location = new System.Drawing.Point(192, 82);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 138;
            this.startingDate.Tag = null;
            this.startingDate.Value = new System.DateTime(((long)(0)));
            this.startingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Silver;
            this.startingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.startingDate_DropDownClosed);
            this.startingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startingDate_KeyPress);
            // 
            // lblAgingReportOptions
            // 
            this.lblAgingReportOptions.AutoSize = true;
            this.lblAgingReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblAgingReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAgingReportOptions.Location = new System.Drawing.Point(42, 32);
            this.lblAgingReportOptions.Name = "lblAgingReportOptions";
            this.lblAgingReportOptions.Size = new System.Drawing.Size(166, 15);
            this.lblAgingReportOptions.TabIndex = 137;
            this.lblAgingReportOptions.Text = "Date Range For The Report:";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.AutoSize = true;
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(65, 81);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(78, 15);
            this.lblStartingDate.TabIndex = 136;
            this.lblStartingDate.Text = "&Starting Date:";
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(30, 43);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(409, 164);
            this.c1InputPanel3.TabIndex = 135;
            // 
            // frmPostedToGLReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(469, 328);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.endingDate);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.startingDate);
            this.Controls.Add(this.lblAgingReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPostedToGLReportOptions";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Posted-To-GL Report";
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }




    }
}
