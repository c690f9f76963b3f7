/*
 * Shows one check's payments in a read-only popup. The constructor that takes check text and
 * payment details puts the text in the label and writes one grid row per payment, with invoice
 * number, date and three amounts formatted as currency. The parameterless constructor only builds
 * the controls.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPViewCheckDetails : C1.Win.C1Ribbon.C1RibbonForm
    {
        private System.ComponentModel.IContainer components;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCheckDetails;
        private Label lblDisplayCheckInfo;



        public frmAPViewCheckDetails()
        {
            InitializeComponent();
        }

        public frmAPViewCheckDetails(string checkInfo, List<APPaymentDetails> checkDetails)
        {
            InitializeComponent();
            fillGrdViewDetails(checkInfo, checkDetails);
        }

        private void fillGrdViewDetails(string checkInfo, List<APPaymentDetails> checkDetails)
        {
            lblDisplayCheckInfo.Text = checkInfo;
            Int32 count = 1;
            // Painting is paused while cells are written and turned back on once all rows are
            // filled.
            grdCheckDetails.Redraw = false;
            foreach (APPaymentDetails apPaymentDetails in checkDetails)
            {
                // Row 0 is left for the header, so data starts at row 1. With two payments, a row
                // is added while Rows.Count is 1 and again at 2, giving data rows 1 and 2.
                if (checkDetails.Count >= grdCheckDetails.Rows.Count) grdCheckDetails.Rows.Add();
                grdCheckDetails[count, "InvoiceNum"] = apPaymentDetails.invoiceNumber;
                grdCheckDetails[count, "InvoiceDate"] = apPaymentDetails.invoiceDate;
                // For example, 1234.5 becomes "$1,234.50", so these cells hold text rather than
                // numbers.
                grdCheckDetails[count, "InvoiceAmount"] = apPaymentDetails.amtDue.ToString("$#,0.00");
                grdCheckDetails[count, "Discount"] = apPaymentDetails.amtDiscount.ToString("$#,0.00");
                grdCheckDetails[count, "AmountPaid"] = apPaymentDetails.amtPaid.ToString("$#,0.00");
                count++;
            }
            grdCheckDetails.Redraw = true;
            grdCheckDetails.Select(grdCheckDetails.Row, grdCheckDetails.Col);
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPViewCheckDetails));
            grdCheckDetails = new C1.Win.C1FlexGrid.C1FlexGrid();
            lblDisplayCheckInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(grdCheckDetails)).BeginInit();
            SuspendLayout();
            // 
            // grdCheckDetails
            // 
            grdCheckDetails.AllowDelete = true;
            grdCheckDetails.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            grdCheckDetails.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            grdCheckDetails.AutoGenerateColumns = false;
            grdCheckDetails.ColumnInfo = resources.GetString("grdCheckDetails.ColumnInfo");
            grdCheckDetails.ExtendLastCol = true;
            grdCheckDetails.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            grdCheckDetails.Font = new System.Drawing.Font("Segoe UI Semibold", 9F);
            grdCheckDetails.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            grdCheckDetails.Location = new System.Drawing.Point(12, 27);
            grdCheckDetails.Name = "grdCheckDetails";
            grdCheckDetails.Rows.Count = 1;
            grdCheckDetails.Rows.DefaultSize = 20;
            grdCheckDetails.ScrollBars = ScrollBars.Vertical;
            grdCheckDetails.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            grdCheckDetails.ShowCursor = true;
            grdCheckDetails.Size = new System.Drawing.Size(559, 141);
            grdCheckDetails.StyleInfo = resources.GetString("grdCheckDetails.StyleInfo");
            grdCheckDetails.TabIndex = 127;
            // 
            // lblDisplayCheckInfo
            // 
            lblDisplayCheckInfo.AutoSize = true;
            lblDisplayCheckInfo.BackColor = System.Drawing.Color.Transparent;
            lblDisplayCheckInfo.Font = new System.Drawing.Font("Segoe UI Semibold", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblDisplayCheckInfo.Location = new System.Drawing.Point(12, 9);
            lblDisplayCheckInfo.Name = "lblDisplayCheckInfo";
            lblDisplayCheckInfo.Size = new System.Drawing.Size(95, 15);
            lblDisplayCheckInfo.TabIndex = 132;
            lblDisplayCheckInfo.Text = "lblDisplayCheck";
            // 
            // frmAPViewCheckDetails
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(592, 201);
            Controls.Add(lblDisplayCheckInfo);
            Controls.Add(grdCheckDetails);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "frmAPViewCheckDetails";
            ShowIcon = false;
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Check Payment Details";
            (grdCheckDetails as System.ComponentModel.ISupportInitialize).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
