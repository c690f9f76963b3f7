/*
 * Builds a printable ledger journal report from stored journal entries and shows it in a maximized
 * print preview. The options constructor loads journals, setup, business info and departments
 * through the controller, then immediately builds and previews the report. Building the report
 * groups the filtered rows by ledger and expands each group into a header row, debit rows and
 * credit rows, each with a blank spacer and a subtotal. A blank row and grand totals go at the
 * end, and shared header text is stamped onto every row. The row list is bound as the data source
 * of an XML report layout.
 */
using System;
using System.Data;
using System.ComponentModel;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;
using CoolPrintPreview;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Windows form that only hosts report generation; its own window has no controls beyond the
    /// designer defaults.
    /// </summary>
    public class frmReportLedgerJournal : Form
    {
        /// <summary>
        /// Folder prefix for the report layout file; the file name is appended directly to it, so
        /// it must end with a path separator.
        /// </summary>
        private string reportPath;
        private GLController glc;
        private GLSetupTable glSetup;
        private MainBusinessInfoTable mainBusinessInfo;
        private List<JournalTable> journals;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Set only when the options ask for the special case; it must be set before rows are
        /// built, because the header and debit rows read it.
        /// </summary>
        private bool printExtraDescription;
        private IContainer components;

        /// <summary>
        /// Leaves all data fields null, so the report-building methods cannot run from an instance
        /// made this way until initData has been called.
        /// </summary>
        public frmReportLedgerJournal()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetup = null;
            mainBusinessInfo = null;
            journals = null;
            depts = null;
            printExtraDescription = false;
            components = null;
            
            InitializeComponent(); 
        }

        /// <summary>
        /// Does all the work during construction: the data must be loaded before the report is
        /// built, and ShowDialog blocks until the preview is closed.
        /// </summary>
        public frmReportLedgerJournal(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetup = null;
            mainBusinessInfo = null;
            journals = null;
            depts = null;
            printExtraDescription = false;
            components = null;

            InitializeComponent();

            initData();

            printTheReport(options);

         
        }

        /// <summary>
        /// Fills the lookup lists and settings that the build methods read: journals for the
        /// journal ID lookup, depts for the department label, glSetup for footer fields, and
        /// mainBusinessInfo for the company name.
        /// </summary>
        private void initData()
        {
            journals = glc.populateJournal();
            glSetup = glc.populateGLSetup();
            mainBusinessInfo = glc.populateMainBusinessInfo();
            depts = glc.populateMainDepartments();

        }
         private void printTheReport(ReportOptions options)
        {
            
            string reportName = String.Empty;
           
            string reportFileXml = String.Empty;

            string reportTitle = String.Empty;

            // Names the layout file and the report definition inside it that C1Report.Load
            // selects.
            reportTitle = "ledgerJournalReportFile";
            reportName = "Ledger Journal";
           

            reportFileXml = reportPath + reportTitle + ".xml";

          
            

            createTheReport(reportName, reportFileXml, builDataForJournalActivityReport(options));
            
        }

        /// <summary>
        /// Expands the rows of one ledger into report lines. Callers pass a non-empty group, since
        /// the first row supplies the date, description and check number, and dateEntry must have a
        /// value. The debit block holds the rows with a nonzero debit, and the credit block follows
        /// with the rows that have a nonzero credit.
        /// </summary>
        private List<ReportLedgerJournalTable> setUpLedgerJournalEntry(List<ReportLedgerJournalTable> entries)
        {
            List<ReportLedgerJournalTable> singleLedgerJournal = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable entry = null;
            entry = new ReportLedgerJournalTable();

            // In a custom format "/" is the culture's date separator, so the output follows the
            // current culture.
            entry.dateEntryStr =  entries[0].dateEntry.Value.ToString("MM/dd/yyyy");
            entry.description = entries[0].description;

            if (printExtraDescription) 
            {
                // In the special case, the first row's extra description is appended with a dash
                // separator unless it is empty.
                if (entries[0].additionalEntryDesc != String.Empty)
                {
                    entry.description = entry.description + " - " + entries[0].additionalEntryDesc;
                }

            }
            
            entry.checkNumber = entries[0].checkNumber;

            singleLedgerJournal.Add(entry);

            singleLedgerJournal.AddRange(setupDebitEntries(entries.FindAll(i => i.debitAmount != 0)));

            

            singleLedgerJournal.AddRange(setupCreditEntries(entries.FindAll(i => i.creditAmount != 0)));

            

            return singleLedgerJournal;
        }

        /// <summary>
        /// Fetches rows for every journal when optionsChosen is empty, or else for the journal
        /// whose journalID equals optionsChosen. It then filters by department, builds per-ledger
        /// blocks, adds grand totals and stamps header text onto every row.
        /// </summary>
        private List<ReportLedgerJournalTable> builDataForJournalActivityReport(ReportOptions options)
        {
            List<ReportLedgerJournalTable> singleLedgerJournal = new List<ReportLedgerJournalTable>();
            List<ReportLedgerJournalTable> allEntriesFromDateRange = new List<ReportLedgerJournalTable>();

           
            JournalTable journalSelected = null;

            if (options.optionsChosen == String.Empty)
            {
                allEntriesFromDateRange = glc.populateLedgerJournalTable(options);
            }
            else
            {
                journalSelected = journals.Find(i => i.journalID == options.optionsChosen);
                allEntriesFromDateRange = glc.populateLedgerJournalTable(options, journalSelected.id);

            }

             // A department ID of 0 keeps all departments. Any other value, including the -1 and
             // -2 that are labelled below, keeps only rows with exactly that idDept.
             if (options.idDept != 0)
                 allEntriesFromDateRange = allEntriesFromDateRange.FindAll(i => i.idDept == options.idDept);


             if (options.specialCase)
                 printExtraDescription = true;

            // Keeps one row per idLedger in order of first appearance. For rows with idLedger 7,
            // 9, 7, the ledgers are 7 and then 9, and each loop pass collects every row of that
            // ledger.
            List<ReportLedgerJournalTable> uniqueLedgerJournal = allEntriesFromDateRange.GroupBy(x => x.idLedger).Select(x => x.First()).ToList();

            
            foreach (ReportLedgerJournalTable singleEntry in uniqueLedgerJournal)
            {
                singleLedgerJournal.AddRange(setUpLedgerJournalEntry(allEntriesFromDateRange.FindAll(i => i.idLedger == singleEntry.idLedger)));
            }

           
            //add blank at end
            ReportLedgerJournalTable blank = new ReportLedgerJournalTable();

            blank.debitAmountStr = " ";
            blank.creditAmountStr = " ";

            singleLedgerJournal.Add(blank);

            ReportLedgerJournalTable total = new ReportLedgerJournalTable();

            total.type = "Total: ";
            // Grand totals cover all rows left after the department filter. With "(0.00)" the
            // parentheses are literal, so 150 prints as "(150.00)", and a negative sum gets a
            // leading minus sign.
            total.debitAmountStr = allEntriesFromDateRange.Sum(i => i.debitAmount).ToString("(0.00)");
            total.creditAmountStr = allEntriesFromDateRange.Sum(i => i.creditAmount).ToString("(0.00)");

            singleLedgerJournal.Add(total);

            string deptString = String.Empty;
            MainDepartmentsTable dept = null;

            if (options.idDept != 0)
            {
                // The code labels -1 as "Unassigned" and -2 as "Overhead Costs". Any other ID is
                // looked up in depts, and when no department matches, the title carries no
                // department text.
                if (options.idDept == -1)
                    deptString = "Unassigned ";
                else if (options.idDept == -2)
                {
                    deptString = "Overhead Costs ";
                }
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);

                    if (dept != null)
                        deptString = dept.departmentName + " - " + dept.departmentID + " ";
                }

            }

            
            string reportTitle = String.Empty;
            string reportJournal = String.Empty;
            reportJournal = "All Journals";

            if (options.optionsChosen != String.Empty)
            {
                JournalTable journal = journals.Find(i => i.journalID == options.optionsChosen);
                if (journal != null)
                {
                    reportJournal = "Journal Name: " + journal.journalID + " - " + journal.journalName + " ";
                }

            }


            string businessName = GetCompanyName();
            bool sort = glSetup.numericSortVendors;
            string timeAndDate = DateTime.Now.ToShortDateString() + " --- " + DateTime.Now.ToLongTimeString();
 

            // With no journal and no department, the title reads "All Journals From: " followed by
            // the start and end dates. Both dates must have values.
            reportTitle = reportJournal +
                          deptString + " From: " + options.startDate.Value.ToString("MM/dd/yyyy") +
                          " To: " + options.endDate.Value.ToString("MM/dd/yyyy");

            // Every row carries the same header and footer values, so the layout can read them
            // from whichever record it is on. showPageCount copies the numericSortVendors setting.
            for (int i = 0; i < singleLedgerJournal.Count; i++)
            {
                singleLedgerJournal[i].subTitle = reportTitle;
                singleLedgerJournal[i].businessName = businessName;
                singleLedgerJournal[i].preparedBy = glSetup.preparedBy;
                singleLedgerJournal[i].closingStatement = glSetup.closingStatement;
                singleLedgerJournal[i].dateAndTime = timeAndDate;
                singleLedgerJournal[i].showPageCount = sort;
            }
            
         

            return singleLedgerJournal;
        }

        /// <summary>
        /// Variant of the builder that needs a journal matching optionsChosen and returns an empty
        /// list when none matches. Its title has no "All Journals" text, and it labels only
        /// departments found in depts, so -1 and -2 give no department text.
        /// </summary>
        private List<ReportLedgerJournalTable> builDataForJournalActivityReport2(ReportOptions options)
        {
            List<ReportLedgerJournalTable> singleLedgerJournal = new List<ReportLedgerJournalTable>();


            List<ReportLedgerJournalTable> allEntriesFromDateRange = new List<ReportLedgerJournalTable>();

            JournalTable journalSelected = journals.Find(i => i.journalID == options.optionsChosen);

            if (journalSelected != null)
            {
                allEntriesFromDateRange = glc.populateLedgerJournalTable(options, journalSelected.id);

                // Same department filter and special-case flag as the main builder; the flag is
                // set before the grouping loop reads it.
                if (options.idDept != 0)
                    allEntriesFromDateRange = allEntriesFromDateRange.FindAll(i => i.idDept == options.idDept);


                if (options.specialCase)
                    printExtraDescription = true;

                List<ReportLedgerJournalTable> uniqueLedgerJournal = allEntriesFromDateRange.GroupBy(x => x.idLedger).Select(x => x.First()).ToList();

                foreach (ReportLedgerJournalTable singleEntry in uniqueLedgerJournal)
                {
                    singleLedgerJournal.AddRange(setUpLedgerJournalEntry(allEntriesFromDateRange.FindAll(i => i.idLedger == singleEntry.idLedger)));
                }

                //add blank at end
                ReportLedgerJournalTable blank = new ReportLedgerJournalTable();

                blank.debitAmountStr = " ";
                blank.creditAmountStr = " ";

                singleLedgerJournal.Add(blank);

                ReportLedgerJournalTable total = new ReportLedgerJournalTable();

                total.type = "Total: ";

                total.debitAmountStr = allEntriesFromDateRange.Sum(i => i.debitAmount).ToString("(0.00)");
                total.creditAmountStr = allEntriesFromDateRange.Sum(i => i.creditAmount).ToString("(0.00)");

                singleLedgerJournal.Add(total);

                //find department

                MainDepartmentsTable dept = null;

                if (options.idDept != 0)
                    dept = depts.Find(i => i.id == options.idDept);



                string deptString = String.Empty;
                if (dept != null)
                    deptString = dept.departmentName + " - " + dept.departmentID + " ";



                string reportTitle = String.Empty;

                string reportJournal = String.Empty;

                if (options.optionsChosen != String.Empty)
                {
                    JournalTable journal = journals.Find(i => i.journalID == options.optionsChosen);
                    if (journal != null)
                    {
                        reportJournal = "Journal Name: " + journal.journalID + " - " + journal.journalName + " ";
                    }
                    
                }


                // Header text and footer fields come from the same sources as in the main builder.
                string businessName = GetCompanyName();
                bool sort = glSetup.numericSortVendors;
                string timeAndDate = DateTime.Now.ToShortDateString() + " --- " + DateTime.Now.ToLongTimeString();

    

                reportTitle = reportJournal +
                              deptString + " From: " + options.startDate.Value.ToString("MM/dd/yyyy") +
                              " To: " + options.endDate.Value.ToString("MM/dd/yyyy");

                for (int i = 0; i < singleLedgerJournal.Count; i++)
                {
                    singleLedgerJournal[i].subTitle = reportTitle;
                    singleLedgerJournal[i].businessName = businessName;
                    singleLedgerJournal[i].preparedBy = glSetup.preparedBy;
                    singleLedgerJournal[i].closingStatement = glSetup.closingStatement;
                    singleLedgerJournal[i].dateAndTime = timeAndDate;
                    singleLedgerJournal[i].showPageCount = sort;


                }

            }

            return singleLedgerJournal;
        }

        /// <summary>
        /// Returns only the business name, or an empty string when business info was not loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return String.Empty;
        }

        /// <summary>
        /// Like GetCompanyName, but also appends the business ID.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " ID: " + mainBusinessInfo.businessID + " ";
            else
                return String.Empty;
        }
        
        /// <summary>
        /// Builds the debit block of one ledger. For debits of 100 and 50 it yields the rows
        /// "(100.00)" and "(50.00)", a blank spacer, and a subtotal row of "(150.00)". An empty
        /// input still yields the spacer and a "(0.00)" subtotal.
        /// </summary>
        private List<ReportLedgerJournalTable> setupDebitEntries(List<ReportLedgerJournalTable> journalDebitEntries)
        {
            List<ReportLedgerJournalTable> cashDebits = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable cash = null;

            foreach (ReportLedgerJournalTable entry in journalDebitEntries)
            {
                cash = new ReportLedgerJournalTable();

                // In the special case each debit line shows its own extra description when that is
                // not empty.
                if (printExtraDescription)
                {
                    if (entry.additionalEntryDesc != String.Empty)
                        cash.description = entry.additionalEntryDesc;
                }


                // An account number of 0 is shown as blank instead of "0".
                cash.debitAccountNumberStr = entry.debitAccountNumber == 0 ? String.Empty : entry.debitAccountNumber.ToString();

                cash.debitAmount = entry.debitAmount;
                cash.debitAmountStr = entry.debitAmount.ToString("(0.00)");

                cashDebits.Add(cash);


            }

            ReportLedgerJournalTable blank = new ReportLedgerJournalTable();

    
            // A single space, not an empty string, marks the spacer row in the debit column.
            blank.debitAmountStr = " ";

            cashDebits.Add(blank);

            ReportLedgerJournalTable total = new ReportLedgerJournalTable();


            total.debitAmountStr = journalDebitEntries.Sum(i => i.debitAmount).ToString("(0.00)");

            cashDebits.Add(total);

            return cashDebits;
        }

        /// <summary>
        /// Mirrors the debit block for the credit column, without descriptions. It lists each
        /// credit line, then a spacer row and the subtotal of the input's credit amounts.
        /// </summary>
        private List<ReportLedgerJournalTable> setupCreditEntries(List<ReportLedgerJournalTable> journalCreditEntries)
        {
            List<ReportLedgerJournalTable> payments = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable pay = null;

            foreach (ReportLedgerJournalTable entry in journalCreditEntries)
            {
                pay = new ReportLedgerJournalTable();


                pay.creditAccountNumberStr = entry.creditAccountNumber == 0 ? String.Empty : entry.creditAccountNumber.ToString();

                pay.creditAmount = entry.creditAmount;
                pay.creditAmountStr = entry.creditAmount.ToString("(0.00)");

                payments.Add(pay);
            }

            ReportLedgerJournalTable blank2 = new ReportLedgerJournalTable();


            blank2.creditAmountStr = " ";

            payments.Add(blank2);

            ReportLedgerJournalTable total = new ReportLedgerJournalTable();

            total.creditAmountStr = journalCreditEntries.Sum(i => i.creditAmount).ToString("(0.00)");

            payments.Add(total);

            return payments;
        }


        /// <summary>
        /// Passes straight through to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportLedgerJournalTable> dataForReports)
        {

            generateTheReport(reportName, reportFileXml, dataForReports);
            
        }
        
        /// <summary>
        /// Loads the layout named reportName from the XML file and binds the row list as its
        /// recordset. It then shows the rendered document in a modal preview, which the using block
        /// disposes once it is closed.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportLedgerJournalTable> reportData)
        {
            CoolPrintPreviewControl preview = new CoolPrintPreviewControl();
           

            using (CoolPrintPreviewDialog ppd = new CoolPrintPreviewDialog())
            {

                C1.C1Report.C1Report rpt = new C1.C1Report.C1Report();

              
                // Auto orientation lets C1Report choose the page orientation.
                rpt.Layout.Orientation = C1.C1Report.OrientationEnum.Auto;

                rpt.Load(reportFileXml, reportName);

                // The recordset is set after Load, so the data binds to the definition that was
                // just loaded.
                rpt.DataSource.Recordset = (reportData as object);

                ppd.Document = rpt.Document;

                ppd.WindowState = System.Windows.Forms.FormWindowState.Maximized;
                ppd.ShowDialog();
            }
        }

        /// <summary>
        /// Standard designer disposal, releasing the component container when there is one.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer setup that only creates the container and sets scaling and the caption.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportLedgerJournal";
        }
        
        
    }
}
