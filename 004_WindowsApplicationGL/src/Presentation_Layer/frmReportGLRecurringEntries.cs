/*
 * Builds a general-ledger report of recurring entries and shows it in a print preview. The
 * constructor that takes a list of entries calls initData, which loads business info, GL setup and
 * departments through GLController. It then expands each entry into one print row per detail line
 * and adds separator and summary rows. Every row is stamped with the same period and company
 * fields, and the rows are bound to a C1 report loaded from XML. The parameterless constructor
 * only builds the form; the report builders read glc, glSetUp and depts, so initData must run
 * before them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using System.Runtime.CompilerServices;
using WindowsApplication_GL.Business_Layer;
using C1.C1Report;
using C1.C1Pdf;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportGLRecurringEntries : Form
    {
        /// <summary>
        /// These stay null until initData fills them; buildDataForGLRecurringEntries and getDept
        /// dereference them without checks.
        /// </summary>
        GLController glc;
        MainBusinessInfoTable mainBusinessTable;
        GLSetupTable glSetUp;
        List<MainDepartmentsTable> depts;
        /// <summary>
        /// Copied from VeltaTec.reportPath when the form is built; the XML file name is appended
        /// directly, so this value has to end with a path separator.
        /// </summary>
        string reportPath;
        private System.ComponentModel.IContainer components = null;
        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmReportGLRecurringEntries()
        {
            glc = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            reportPath = VeltaTec.reportPath;
            InitializeComponent();
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmReportGLRecurringEntries(List<GLPrintTable> glPrintEntries)
        {
            glc = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            reportPath = VeltaTec.reportPath;
            // Order matters: the designer setup runs first, then the lookup data loads, then the
            // report prints. The preview is modal, so this constructor returns only after the user
            // closes it.
            InitializeComponent();
            initData();
            printTheReport(glPrintEntries);
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        void initData() 
        {
            glc = new GLController();
            mainBusinessTable = glc.populateMainBusinessInfo();
            glSetUp = glc.populateGLSetup();
            depts = glc.populateMainDepartments();
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        string getCompanyName()
        {
            // Produces "Name (ID)" from the business record, or an empty string when no business
            // info was loaded.
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " (" + mainBusinessTable.businessID + ")";
            else
                return string.Empty;
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        void printTheReport(List<GLPrintTable> glPrintEntries) 
        {
            String reportName                           = "GLRecurringEntriesReport";                    
            String reportFileXml                        = string.Empty;
            string reportFileName                       = "GLRecurringEntriesReport.xml";
            // Plain concatenation of the folder and the file name.
            reportFileXml                               = reportPath + reportFileName;
            createTheReport(reportName,reportFileXml, buildDataForGLRecurringEntries(glPrintEntries)); 
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        void createTheReport(string reportName, string reportFileXml, List<GLPrintTable> dataForReports) 
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        void generateTheReport(string reportName, string reportXml, List<GLPrintTable> reportData)
        {
            CoolPrintPreviewControl ctrl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report reportRef = new C1.C1Report.C1Report();
                // Reads the report definition called reportName from the XML file.
                reportRef.Load(reportXml, reportName);
                // Binds the prepared rows as the report's records; each GLPrintTable becomes one
                // printed line.
                reportRef.DataSource.Recordset = reportData;
                dlg.Document = reportRef.Document;
                dlg.WindowState = FormWindowState.Maximized;
                // Blocks until the preview closes, and the using block then disposes the dialog.
                dlg.ShowDialog();
            }
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        DateTime getStartDate(DateTime date) 
        {
            // Keeps the year and month and sets the day to 1; for example, day 17 of a month
            // becomes day 1 of that month.
            return new DateTime(date.Year, date.Month, 1);
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        DateTime getEndDate(DateTime date)
        {
            // DaysInMonth handles month length and leap years, so February gives day 29 in a leap
            // year and day 28 otherwise.
            return new DateTime(date.Year, date.Month, DateTime.DaysInMonth(date.Year, date.Month));
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        string getDept(long idDept) 
        {
            // Takes the first department whose id matches and returns its departmentID, or an
            // empty string when there is no match.
            MainDepartmentsTable dept = depts.Find(i => i.id == idDept);
            if (dept != null)
                return dept.departmentID;
            else
                return string.Empty;
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        List<GLPrintTable> buildDataForGLRecurringEntries(List<GLPrintTable> glRecurringEntries)
        {
            List<ChartOfAccountsTable> accounts = glc.populateChartOfAccounts();
            List<GLRecurringEntriesDetailsTable> details = null;
            List<GLPrintTable> tblPrints = new List<GLPrintTable>();
            GLPrintTable tblPrint=null;
            GLPrintTable tblBlankPrint = null;
            int totalEntryDbitaCount = 0;
            int totalEntryCreditCount = 0;
            // The period comes only from the first and last elements of the list. The list must be
            // non-empty, and those two entries need an entryDate value.
            DateTime fromDate = getStartDate(glRecurringEntries[0].entryDate.Value);
            DateTime toDate = getEndDate(glRecurringEntries[glRecurringEntries.Count-1].entryDate.Value);
            for (int i = 0; i < glRecurringEntries.Count; i++)
            {
                // Fetches the detail lines that belong to this entry's ledger id.
                details = glc.populateGLRecurringEntriesDetails(glRecurringEntries[i].idLedger);
                foreach (var entryDetails in details)
                {
                    var glRecurringEntryDetail = entryDetails;
                    tblPrint = new GLPrintTable();
                    tblPrint.description = glRecurringEntries[i].description;
                    tblPrint.entryDate = glRecurringEntries[i].entryDate;
                    tblPrint.checkNum = glRecurringEntries[i].checkNum;
                    // Each detail fills only its credit side or only its debit side, so the two
                    // amounts print in separate columns and are counted separately.
                    if (glRecurringEntryDetail.credit == true)
                    {
                        // Looks up the account by id and prints its account number. The amount is
                        // formatted as currency in the current culture.
                        tblPrint.creditAccount = accounts.Find(acc => acc.id == glRecurringEntryDetail.idAccount).accountNumber.ToString();
                        tblPrint.creditAmount = glRecurringEntryDetail.amount;
                        tblPrint.creditAmountStr = tblPrint.creditAmount.ToString("c");
                        // A department id of 0 means no department, so dept is left unset.
                        if(glRecurringEntryDetail.idDepartment!=0)
                        tblPrint.dept = getDept(glRecurringEntryDetail.idDepartment);
                        totalEntryCreditCount++;
                    }
                    else if (glRecurringEntryDetail.credit == false)
                    {
                        tblPrint.debitAccount = accounts.Find(acc => acc.id == glRecurringEntryDetail.idAccount).accountNumber.ToString();
                        tblPrint.debitAmount = glRecurringEntryDetail.amount;
                        tblPrint.debitAmountStr = tblPrint.debitAmount.ToString("c");
                        if (glRecurringEntryDetail.idDepartment != 0)
                        tblPrint.dept = getDept(glRecurringEntryDetail.idDepartment);
                        totalEntryDbitaCount++;
                    }
                    tblPrints.Add(tblPrint);
                }
                // An empty row after each entry's details separates one entry from the next.
                tblBlankPrint = new GLPrintTable();
                tblPrints.Add(tblBlankPrint);
            }
  
            // Draws a dashed rule under the amount columns, just above the totals.
            GLPrintTable tblBlankPrintLine = new GLPrintTable();
            tblBlankPrintLine.debitAmountStr = "----------";
            tblBlankPrintLine.creditAmountStr = "---------";
            tblPrints.Add(tblBlankPrintLine);
            
            GLPrintTable totalAmounts = new GLPrintTable();
            totalAmounts.description = "Total : ";
            totalAmounts.fontType = "A7";
            // Sums over every row added so far, including the blank and dashed rows; only the
            // detail rows had their amounts assigned.
            totalAmounts.debitAmountStr = tblPrints.Sum(i => i.debitAmount).ToString("c");
            totalAmounts.creditAmountStr = tblPrints.Sum(i => i.creditAmount).ToString("c");
            tblPrints.Add(totalAmounts);
            // Adds the last entry's blank row object a second time, so that same instance appears
            // twice in the list.
            tblPrints.Add(tblBlankPrint);

            GLPrintTable totalDebitEntryCount = new GLPrintTable();
            totalDebitEntryCount.description = "Total Debit Entries : ";
            totalDebitEntryCount.fontType = "A7";
            // Both entry counts go into debitAmountStr, so they print in the same column.
            totalDebitEntryCount.debitAmountStr = totalEntryDbitaCount.ToString();            
            tblPrints.Add(totalDebitEntryCount);


            
            GLPrintTable totalCreditEntryCount = new GLPrintTable();
            totalCreditEntryCount.description = "Total Credit Entries : ";
            totalCreditEntryCount.fontType = "A7";
            totalCreditEntryCount.debitAmountStr = totalEntryCreditCount.ToString(); 
            tblPrints.Add(totalCreditEntryCount);

            String businessName                         =   getCompanyName();
            // Every row, including blanks and totals, gets the same period dates, company name,
            // and the preparedBy and closingStatement values from the GL setup.
            for (int i = 0; i < tblPrints.Count; i++)
            {
                tblPrints[i].fromDate = fromDate;
                tblPrints[i].toDate = toDate;
                tblPrints[i].businessName = businessName;
                tblPrints[i].preparedBy = glSetUp.preparedBy;
                tblPrints[i].closingStatement = glSetUp.closingStatement;
            }          
            return tblPrints;
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        protected override void Dispose(bool disposing)
        {
            // Disposes the designer container only on an explicit dispose, not during
            // finalization.
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "GLRecurringEntriesReport";
        }
        #endregion
    }
}
