/*
 * Builds and previews a depreciation-of-assets report: the constructor that takes report options
 * loads the general-ledger setup and business info, then at once builds the rows and opens a modal
 * print preview. Asset rows come from the controller, get their display strings and current value
 * filled in, and are followed by a dashed separator row and a totals row. Every row then receives
 * the same header and footer fields before the list is bound as the recordset of a report
 * definition loaded from an XML file.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Drawing;

using C1.Win.C1Input;

using WindowsApplication_GL.Business_Layer;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportDepreciationOfAssets : Form
    {
        /// <summary>
        /// Directory prefix for report definition files; it is joined to the file name with no
        /// separator, so it must end with one.
        /// </summary>
        private string reportPath;
     
        private GLController glc;
        /// <summary>
        /// Null until initData runs; only the constructor with options calls it, and the report
        /// building reads this without a null check.
        /// </summary>
        private GLSetupTable glSetup;
        private MainBusinessInfoTable mainBusinessInfo;
        private System.ComponentModel.IContainer components = null;

        public frmReportDepreciationOfAssets()
        {
            this.reportPath = VeltaTec.reportPath;

            glc = new GLController();
            glSetup = null;
            mainBusinessInfo = null;
            InitializeComponent();
        }
        /// <summary>
        /// The whole report is built and its preview shown modally before this constructor returns.
        /// </summary>
        public frmReportDepreciationOfAssets(ReportOptions options)
        {
            this.reportPath = VeltaTec.reportPath;

            glc = new GLController();
            glSetup = null;
            mainBusinessInfo = null;
            InitializeComponent();
            this.initData();
            this.printTheReport(options);
        }
        private void initData()
        {
            glSetup = glc.populateGLSetup();

            mainBusinessInfo = this.glc.populateMainBusinessInfo();
           
        }
        private void printTheReport(ReportOptions options)
        {
            string aReportName  = string.Empty;
            string aReportFile  = string.Empty;
            string aFileName    = string.Empty;

            aFileName = "Depreciation of Assets";
            aReportName = "Depreciation of Assets";
            // The same name picks the file and, in createTheReport's load step, the report
            // definition inside it.
            aReportFile = reportPath + aFileName + ".xml";

            this.createTheReport(aReportName, aReportFile, this.builDataDepreciationOfAssetsReport(options));
        }
        /// <summary>
        /// Fills the display fields of each entry in place and returns the same list, not a copy.
        /// </summary>
        private List<ReportDepreciationOfAssetsTable> setupDepreciationAssets(List<ReportDepreciationOfAssetsTable> assetEntries)
        {
            foreach (ReportDepreciationOfAssetsTable entry in assetEntries)
            {
                // A missing acquisition date shows as an empty cell.
                if (entry.dateAcquired.HasValue == false)
                    entry.dateAcquiredStr = string.Empty;
                else
                    entry.dateAcquiredStr = entry.dateAcquired.Value.ToString("MM/dd/yyyy");
              
                entry.accumDepreciationStr      = entry.accumDepreciation.ToString("F");

                entry.bookValueStr              = entry.bookValue.ToString();
                entry.monthlyDepreciationStr    = entry.monthlyDepreciation.ToString("F");
            
                // Current value is computed from the formatted strings, so the "F" rounding of
                // accumulated depreciation carries into it: under a culture with two default
                // decimals, book value 1000 and accumulated depreciation 123.456 give "123.46" and
                // a current value of 876.54.
                entry.currentValue = decimal.Parse(entry.bookValueStr) - decimal.Parse(entry.accumDepreciationStr);
                entry.currentValueStr = entry.currentValue.ToString("F");

                entry.residualValueStr = entry.residualValue.ToString("F");
            }
            return assetEntries;
           
        }
        private string GetCompanyName()
        {
            if (this.mainBusinessInfo != null)
                return this.mainBusinessInfo.businessName;
            else
                return String.Empty;
        }
        /// <summary>
        /// Returns the name and ID on separate lines with a trailing newline; the report header
        /// uses GetCompanyName, which gives only the name.
        /// </summary>
        private string getCompanyName()
        {
            if (this.mainBusinessInfo != null)
                return this.mainBusinessInfo.businessName + "\n" + this.mainBusinessInfo.businessID + "\n";
            else
                return String.Empty;
        }
        private List<ReportDepreciationOfAssetsTable> builDataDepreciationOfAssetsReport(ReportOptions options)
        {
            List<ReportDepreciationOfAssetsTable> aReportEntries = new List<ReportDepreciationOfAssetsTable>();
            List<ReportDepreciationOfAssetsTable> aDepreciationEntries = glc.populateDepreciationAssetsTable(options);
           aReportEntries = this.setupDepreciationAssets(aDepreciationEntries);
            // Dashed row drawn under the numeric columns, just above the totals row.
            ReportDepreciationOfAssetsTable zAppendTotals1 = new ReportDepreciationOfAssetsTable();
            zAppendTotals1.bookValueStr = "---------------";
            zAppendTotals1.monthlyDepreciationStr = "---------------";
            zAppendTotals1.accumDepreciationStr = "---------------";
            zAppendTotals1.currentValueStr = "-------------";
            zAppendTotals1.residualValueStr = "-------------";
            aReportEntries.Add(zAppendTotals1);
            ReportDepreciationOfAssetsTable zAppendTotals2 = new ReportDepreciationOfAssetsTable();
            // This row fills only its label and its formatted sums.
            zAppendTotals2.type = "Totals ";

            // The separator row is already in the list when these sums run; its numeric fields are
            // left at their defaults, so the totals come only from the asset rows. Totals use the same
            // format ("F") as the rows.
            zAppendTotals2.bookValueStr = aReportEntries.Sum(i => i.bookValue).ToString("F");
            zAppendTotals2.monthlyDepreciationStr = aReportEntries.Sum(i => i.monthlyDepreciation).ToString("F");
            zAppendTotals2.accumDepreciationStr = aReportEntries.Sum(i => i.accumDepreciation).ToString("F");
            zAppendTotals2.currentValueStr = aReportEntries.Sum(i => i.currentValue).ToString("F");
            zAppendTotals2.residualValueStr = aReportEntries.Sum(i => i.residualValue).ToString("F");

            aReportEntries.Add(zAppendTotals2);
           
            string aBusinessName = GetCompanyName();
            // The page-count flag is taken from the setup's numericSortVendors value.
            bool aShowPageCount = glSetup.numericSortVendors;
            // Taken once, so every row and page shows the same timestamp.
            string aDateAndTime = DateTime.Now.ToShortDateString() + "  " + DateTime.Now.ToLongTimeString();
          
            // The separator and totals rows also get these fields, so header and footer data come
            // from whichever row the report reads.
            for (int Nu = 0; Nu < aReportEntries.Count; Nu++)
            {
                // Nullable Value throws InvalidOperationException when the options carry no start
                // date; the format gives the full month name.
                aReportEntries[Nu].startDateStr = options.startDate.Value.ToString("MMMM/dd/yyyy");
                aReportEntries[Nu].businessName = aBusinessName;
                aReportEntries[Nu].preparedBy = glSetup.preparedBy;
                aReportEntries[Nu].closingStatement = glSetup.closingStatement;
                aReportEntries[Nu].dateAndTime = aDateAndTime;
                aReportEntries[Nu].showPageCount = aShowPageCount;
            }
            return aReportEntries;
        }
        private void createTheReport(string reportName,string reportFileXml, List<ReportDepreciationOfAssetsTable> dataForReports)
        {
            this.generateTheReport(reportName, reportFileXml, dataForReports);
        }
        private void generateTheReport(string reportName,string reportFileXml,List<ReportDepreciationOfAssetsTable> reportData)
        {
            // Replaced by the control found inside the dialog; if the dialog holds none, this
            // separate control is set up but never shown.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog cPrint = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1Report aC1Report = new C1Report();
                foreach (Control item in cPrint.Controls)
                {
                    if (item is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)item;
                        break;
                    }
                }
               
                cPrintPreviewControl.AutoScroll = false;
                // Each wheel turn resets scrolling to the top, allows scrolling only when zoom
                // exceeds 1, and moves one page: back on wheel-up, stopping at the first page, and
                // forward on wheel-down with no upper bound checked here.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double x = cPrintPreviewControl.Zoom;
                    if (x > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;

                    if (e.Delta > 0)
                    {
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            cPrintPreviewControl.StartPage -= 1;
                        }
                    }
                    else
                    {
                        cPrintPreviewControl.StartPage += 1;
                    }
                };

                // Must come before the data source is set, since loading replaces the report
                // definition the recordset binds to.
                aC1Report.Load(reportFileXml, reportName);
                aC1Report.DataSource.Recordset = reportData;
                cPrint.Document = aC1Report.Document;
                cPrint.WindowState = FormWindowState.Maximized;
                // Blocks until the preview closes; the using block then disposes the dialog.
                cPrint.ShowDialog();
            }
        }
        // Clean up any resources being used.
        protected override void Dispose(bool disposing)
        {
            // Releases designer-created components only on explicit disposal, not during
            // finalization.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required method for Designer support - do not modify
        // the contents of this method with the code editor.
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "Form1";
        }


    }
}
