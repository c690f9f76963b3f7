/*
 * Builds and previews a vendor activity report from general-ledger data. The options constructor
 * loads business info, GL setup, vendors and departments, then reads flags from a pipe-separated
 * option string. It asks the controller for activity rows and filters them by report name,
 * department and vendor. Each vendor's rows are grouped by calendar month, with a total line per
 * month and a grand total per vendor, and every row is stamped with shared heading values. The
 * flattened list becomes the recordset of a C1 report loaded from an XML definition and shown in a
 * maximized preview dialog.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportVendorActivity : Form
    {
        /// <summary>
        /// Folder prefix for report definitions, taken from VeltaTec.reportPath and joined directly
        /// to the file name, so it has to end with a path separator.
        /// </summary>
        string reportPath;
        GLController glc;
        MainBusinessInfoTable mainBusinessInfo;
        GLSetupTable glSetup;
        /// <summary>
        /// Loaded by initData; buildDataForVendorActivityReport narrows and re-sorts this field in
        /// place, so the filtered list stays on the form after the report is built.
        /// </summary>
        List<MainVendorTable> vendors;
        List<MainDepartmentsTable> depts;
        /// <summary>
        /// Set from the option string in printTheReport and only ever set to true; setVendors reads
        /// it to drop vendors whose amounts add to zero.
        /// </summary>
        bool supressZeroAccounts;
        bool print1099Vendors;
        System.ComponentModel.IContainer components;

        /// <summary>
        /// Builds the form without loading data or printing; the component setup is all it runs.
        /// </summary>
        public frmReportVendorActivity()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            depts = null;
            supressZeroAccounts = false;
            print1099Vendors = false;
            components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Runs the whole report from the constructor. initData must come before printTheReport
        /// because the builder reads vendors, depts and glSetup, which are null until then. The
        /// preview dialog is modal, so the constructor returns only after the preview closes.
        /// </summary>
        public frmReportVendorActivity(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            depts = null;
            supressZeroAccounts = false;
            print1099Vendors = false;
            components = null;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

        private void initData()
        {
            // Called before the populate calls that fill the form's fields.
            glc.initDataForReports();
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            vendors = glc.populateMainVendors();
            depts = glc.populateMainDepartments();
        }

        private void printTheReport(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            // Options arrive as one pipe-separated string. For "Suppress Zero Accounts|1099
            // Vendors Only|" the split yields both names plus a trailing empty entry, which the
            // check below skips. Names that match neither option are ignored.
            string[] opt = options.optionsChosen.Split('|');
            string businessName = string.Empty;

            foreach (string s in opt)
            {
                if (s != string.Empty)
                {
                    if (s.Equals("Suppress Zero Accounts"))
                        supressZeroAccounts = true;
                    if (s.Equals("1099 Vendors Only"))
                    {
                        MessageBox.Show("This Account List / Balance uses the Tax Preferences' Financial Classif as the Account Lists.\n\nUse the File section of the Chart of Accounts to set up the Tax Preferences. Not the Main Menu Account find lookup host this for other ");
                        print1099Vendors = true;
                    }
                }
            }

            string fileName = string.Empty;

            fileName = "reportVendorActivity";
            reportName = "Vendor Activity";
            // This yields reportPath followed by reportVendorActivity.xml, and the name "Vendor
            // Activity" selects the report definition inside that file.
            reportFileXml = reportPath + fileName + ".xml";

            createTheReport(reportName, reportFileXml, buildDataForVendorActivityReport(options));

        }

        /// <summary>
        /// Turns one vendor's activity into report rows. It emits a type "v" header row with ID and
        /// name, then for each month the entries, a dashed rule, a type "c" total row and a blank
        /// separator. It ends with a dashed rule, a GRAND TOTAL row and a final separator. The
        /// caller appends the result in vendor order.
        /// </summary>
        private List<ReportVendorActivityTable> setVendors(MainVendorTable vendor, List<ReportVendorActivityTable> vendorActivitiesEntries, ReportOptions options)
        {
            List<ReportVendorActivityTable> vendors = new List<ReportVendorActivityTable>();

            ReportVendorActivityTable vendorThatIsRequestedForReport = null;
            if (supressZeroAccounts)
            {
                // The sum adds debits and credits together. A vendor with no entries (sum 0), or
                // with entries that add to zero, therefore yields no rows at all, not even its
                // header.
                if (vendorActivitiesEntries.Sum(i => i.creditAmount + i.debitAmount) == 0)
                {
                    return vendors;
                }
            }

            List<ReportVendorActivityTable> vendorActivitiesEntriesForReportEachEntry = new List<ReportVendorActivityTable>();

            // One blank instance is reused for every separator added to the list, so the same
            // object appears several times.
            ReportVendorActivityTable vendorActivityStatementSeparator = new ReportVendorActivityTable();

            vendorThatIsRequestedForReport = new ReportVendorActivityTable();
            vendorThatIsRequestedForReport.accountDebitedStr = vendor.vendorID;
            vendorThatIsRequestedForReport.accountCreditedStr = vendor.vendorName;
            vendorThatIsRequestedForReport.type = "v";

            vendors.Add(vendorThatIsRequestedForReport);  // We add the vendor requested for report

            // Requires options.startDate and endDate to have values, and every entry to have a
            // dateEntry, since .Value throws on a null nullable.
            DateTime startDate = options.startDate.Value;

            if (vendorActivitiesEntries.Count > 0)  // if no transactions found then no need to add anything
            {
                // Walks month by month from the first of startDate's month. With start 01/31 and
                // end 03/10 it visits Jan, then Feb (startDate becomes 02/28 or 02/29), then Mar,
                // since 03/01 <= 03/10. Only month and year are compared, so the shifting day does
                // not matter.
                while (new DateTime(startDate.Year, startDate.Month, 1) <= options.endDate.Value)
                {
                    vendorActivitiesEntriesForReportEachEntry = vendorActivitiesEntries.FindAll(
                        delegate (ReportVendorActivityTable i)
                        {
                            return (
                                 i.dateEntry.Value.Month == startDate.Month && i.dateEntry.Value.Year == startDate.Year
                                   );
                        }
                    );

                    // Months without entries produce no rows, not even a total line.
                    if (vendorActivitiesEntriesForReportEachEntry.Count != 0)
                    {
                        for (int j = 0; j < vendorActivitiesEntriesForReportEachEntry.Count; j++)
                        {
                            // The "n" format uses the current culture, so 1234.5 becomes 1,234.50
                            // under en-US.
                            vendorActivitiesEntriesForReportEachEntry[j].debitAmountStr = vendorActivitiesEntriesForReportEachEntry[j].debitAmount.ToString("n"); //add comma and 2 decimal points
                            vendorActivitiesEntriesForReportEachEntry[j].creditAmountStr = vendorActivitiesEntriesForReportEachEntry[j].creditAmount.ToString("n"); //add comma and 2 decimal points
                            // An account number of zero is shown as blank rather than as 0.
                            vendorActivitiesEntriesForReportEachEntry[j].accountDebitedStr = vendorActivitiesEntriesForReportEachEntry[j].accountDebited == 0.00f ? string.Empty : vendorActivitiesEntriesForReportEachEntry[j].accountDebited.ToString();
                            vendorActivitiesEntriesForReportEachEntry[j].accountCreditedStr = vendorActivitiesEntriesForReportEachEntry[j].accountCredited == 0.00f ? string.Empty : vendorActivitiesEntriesForReportEachEntry[j].accountCredited.ToString();
                            vendorActivitiesEntriesForReportEachEntry[j].dateEntryStr = vendorActivitiesEntriesForReportEachEntry[j].dateEntry.Value.ToString("MM/dd/yyyy");

                            // The added rows are the controller's own objects, so the string
                            // fields set above stay on them.
                            vendors.Add(vendorActivitiesEntriesForReportEachEntry[j]);
                        }

                        ReportVendorActivityTable blankDataDebit = new ReportVendorActivityTable();
                        blankDataDebit.debitAmountStr = "---------------";
                        blankDataDebit.creditAmountStr = "---------------";
                        vendors.Add(blankDataDebit);

                        ReportVendorActivityTable blankDataCreditStart = new ReportVendorActivityTable();
                        blankDataCreditStart.type = "c";
                        blankDataCreditStart.debitAmountStr = vendorActivitiesEntriesForReportEachEntry.Sum(i => i.debitAmount).ToString("n");
                        blankDataCreditStart.creditAmountStr = vendorActivitiesEntriesForReportEachEntry.Sum(i => i.creditAmount).ToString("n");
                        // The label uses the first entry's month abbreviation in upper case, such
                        // as JAN TOTAL under an English culture; all entries in this group share
                        // that month.
                        blankDataCreditStart.accountDebitedStr = vendorActivitiesEntriesForReportEachEntry[0].dateEntry.Value.ToString("MMM").ToUpper() + " TOTAL";
                        vendors.Add(blankDataCreditStart);

                        // Add separator
                        vendors.Add(vendorActivityStatementSeparator);
                    }

                    startDate = startDate.AddMonths(1);
                }
            }


            ReportVendorActivityTable blankDataCreditDivider = new ReportVendorActivityTable();
            blankDataCreditDivider.debitAmountStr = "---------------";
            blankDataCreditDivider.creditAmountStr = "---------------";
            blankDataCreditDivider.type = "v";
            vendors.Add(blankDataCreditDivider);

            ReportVendorActivityTable blankCredit = new ReportVendorActivityTable();
            blankCredit.accountCreditedStr = "GRAND TOTAL";
            blankCredit.type = "v";
            // Sums the numeric amounts of every row gathered so far. The header, rule, month total
            // and separator rows built here set only string fields, so the total comes from the
            // activity entries.
            blankCredit.debitAmountStr = vendors.Sum(i => i.debitAmount).ToString("n");
            blankCredit.creditAmountStr = vendors.Sum(i => i.creditAmount).ToString("n");
            vendors.Add(blankCredit);


            vendors.Add(vendorActivityStatementSeparator);


            return vendors;
        }

        /// <summary>
        /// Fetches activity rows for options.reportName and sorts them by date. It then applies the
        /// department and vendor filters and calls setVendors for each vendor in vendorID order.
        /// Finally it stamps the heading values on every resulting row.
        /// </summary>
        private List<ReportVendorActivityTable> buildDataForVendorActivityReport(ReportOptions options)
        {
            List<ReportVendorActivityTable> vendorActivities = new List<ReportVendorActivityTable>();

            List<ReportVendorActivityTable> vendorActivitiesTemp = null;
            List<ReportVendorActivityTable> vendorActivitiesTempDebit = null;
            List<ReportVendorActivityTable> vendorActivitiesTempCredit = null;

            // "Total" keeps all rows the controller returns. "In-State" keeps rows debited to
            // startAccountNumber, and "Out-State" keeps rows credited to endAccountNumber.
            if (options.reportName == "Total")
            {
                vendorActivitiesTemp = glc.populateVendorActivityTable(options);
            }
            else if (options.reportName == "In-State")
            {
                vendorActivitiesTemp = glc.populateVendorActivityTable(options);
                vendorActivitiesTemp = vendorActivitiesTemp.FindAll(
                    delegate (ReportVendorActivityTable i)
                    {
                        return (
                             i.accountDebited == options.startAccountNumber
                               );
                    }
                );
            }
            else if (options.reportName == "Out-State")
            {
                vendorActivitiesTemp = glc.populateVendorActivityTable(options);
                vendorActivitiesTemp = vendorActivitiesTemp.FindAll(
                    delegate (ReportVendorActivityTable i)
                    {
                        return (
                             i.accountCredited == options.endAccountNumber
                               );
                    }
                );
            }
            else if (options.reportName == "Debit/Credit Balance")
            {
                // Both accounts are saved first because options is then changed to query each
                // account alone. After this branch, startAccountNumber and endAccountNumber in the
                // caller's options object both hold creditAcct.
                float debitAcct = options.startAccountNumber;
                float creditAcct = options.endAccountNumber;

                options.startAccountNumber = debitAcct;
                options.endAccountNumber = options.startAccountNumber;
                vendorActivitiesTempDebit = glc.populateVendorActivityTable(options);
                vendorActivitiesTempDebit = vendorActivitiesTempDebit.FindAll(
                    delegate (ReportVendorActivityTable i)
                    {
                        return (
                             i.accountDebited == debitAcct
                               );
                    }
                );
                options.startAccountNumber = creditAcct;
                options.endAccountNumber = options.startAccountNumber;
                vendorActivitiesTempCredit = glc.populateVendorActivityTable(options);
                vendorActivitiesTempCredit = vendorActivitiesTempCredit.FindAll(
                    delegate (ReportVendorActivityTable i)
                    {
                        return (
                             i.accountCredited == creditAcct && i.accountDebited != debitAcct
                               );
                    }
                );

                // Debit matches come first and credit matches after; the date sort further down
                // merges them, and an entry that matches both passes is listed once, with the debit matches.
                vendorActivitiesTemp = new List<ReportVendorActivityTable>();
                if (vendorActivitiesTempDebit.Count > 0)
                    vendorActivitiesTemp.AddRange(vendorActivitiesTempDebit);
                if (vendorActivitiesTempCredit.Count > 0)
                    vendorActivitiesTemp.AddRange(vendorActivitiesTempCredit);

            }

            // OrderBy is stable, so rows on the same date keep their debit-then-credit order.
            vendorActivitiesTemp = vendorActivitiesTemp.OrderBy(i => i.dateEntry).ToList();

            // Zero means no department filter; likewise a zero idVendor below means all vendors.
            if (options.idDept != 0)
            {
                vendorActivitiesTemp = vendorActivitiesTemp.FindAll(i => i.idDept == options.idDept);
            }
            if (options.idVendor != 0)
            {
                vendors = vendors.FindAll(i => i.id == options.idVendor);
            }

            vendors = vendors.OrderBy(i => i.vendorID).ToList();



            foreach (MainVendorTable vendor in vendors)
            {
                // Rows are matched to a vendor by comparing idVendor with the vendor's id. Rows
                // whose vendor is not in the list never reach the report.
                List<ReportVendorActivityTable> vendorActivitiesEntries = vendorActivitiesTemp.FindAll(
                      delegate (ReportVendorActivityTable i)
                      {
                          return (
                               i.idVendor == vendor.id
                                 );
                      }
                  );

                vendorActivities.AddRange(setVendors(vendor, vendorActivitiesEntries, options));
            }

            // When nothing qualifies, one empty row is added so the stamping loop below still has
            // a row to carry the heading values.
            if (vendorActivities.Count == 0)
            {
                ReportVendorActivityTable dummy = new ReportVendorActivityTable();
                vendorActivities.Add(dummy);
            }


            // Set Date From - Up
            string dateFrom = "FOR THE PERIOD FROM " + options.startDate.Value.ToString("MM/dd/yyyy")+ " TO " + options.endDate.Value.ToString("MM/dd/yyyy");

            // If no department has that id, Find returns null and the heading keeps only the
            // period.
            MainDepartmentsTable department = null;
            if (options.idDept != 0)
                department = depts.Find(i => i.id == options.idDept);
            string departmentName = string.Empty;
            if (department != null)
            {
                // The department name and its ID in parentheses are appended after the period
                // text.
                departmentName = department.departmentName + "  ("+department.departmentID +")";
                dateFrom = dateFrom + "  Department:  " + departmentName;
            }
                

            string businessName = GetCompanyName();
            bool showPageCount = glSetup.numericSortVendors;
            // The timestamp is taken once so that every row shows the same time.
            string dateAndTime = DateTime.Now.ToShortDateString() + "  " + DateTime.Now.ToLongTimeString();

            // Every row, including separators and the empty placeholder, receives its own copy of
            // the same heading fields.
            for (int j = 0; j < vendorActivities.Count; j++)
            {
                vendorActivities[j].dateFrom = dateFrom;
                vendorActivities[j].businessName = businessName;
                vendorActivities[j].preparedBy = glSetup.preparedBy;
                vendorActivities[j].closingStatement = glSetup.closingStatement;
                vendorActivities[j].dateAndTime = dateAndTime;
                vendorActivities[j].showPageCount = showPageCount;
            }

            return vendorActivities;
        }

        /// <summary>
        /// Returns only the business name, or an empty string when business info did not load.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Like GetCompanyName, but also adds the business ID, each value followed by a newline.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "\n" + mainBusinessInfo.businessID + "\n";
            else
                return string.Empty;
        }

        /// <summary>
        /// Passes the arguments straight through to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportVendorActivityTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Initializes files with labels and text.
        /// </summary>
        /// <param name="reportName">Name of report</param>
        /// <param name="reportFileXml">XML file with report definition</param>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportVendorActivityTable> reportData)
        {
            CoolPrintPreview.CoolPrintPreviewControl ctlPrintPreview = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog previewDialog = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                // The definition named reportName is loaded from the XML file and bound to the row
                // list as its recordset, and its document is shown in the preview. ShowDialog
                // blocks until the user closes it, and the using block then disposes the dialog.
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                report1.Layout.Orientation = C1.C1Report.OrientationEnum.Portrait;
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;
                previewDialog.Document = report1.Document;

                previewDialog.WindowState = FormWindowState.Maximized;
                previewDialog.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the component container created in InitializeComponent, then lets the base form
        /// release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates the container that Dispose releases, then sets font scaling and the caption.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Text = "frmReportVendorActivity";
        }


    }
}
