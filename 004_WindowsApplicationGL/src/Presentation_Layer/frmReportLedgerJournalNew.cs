using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;
using System.Diagnostics;
using System.Drawing;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportLedgerJournalNew : Form
    {
        private string reportPath;
        private GLController glc;
        private GLSetupTable glSetup;
        private MainBusinessInfoTable mainBusinessInfo;
        private List<JournalTable> journals;
        private List<MainDepartmentsTable> depts;
        private List<ReportLedgerJournalTable> journalLedgerEntries;
        private List<ReportLedgerJournalTable> journalLedgerEntriesALL;
        private bool printExtraDescription;

        //default constructor
        public frmReportLedgerJournalNew()
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetup = null;
            mainBusinessInfo = null;
            journals = null;
            depts = null;
            journalLedgerEntries = null;
            journalLedgerEntriesALL = null;
            this.printExtraDescription = false;

        }

        public frmReportLedgerJournalNew(ReportOptions options):this()
        {
            initData();
            printTheReport(options);
        }

        private void initData()
        {
            journals = glc.populateJournal();
            glSetup = glc.populateGLSetup();
            mainBusinessInfo = glc.populateMainBusinessInfo();
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
        }
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Removes the department whose departmentID is "A" from the list used for headers and
            // for the per-department loop, so it never gets its own section; only the first match
            // is removed.
            var index = departments.FindIndex(i => i.departmentID == "A");
            if (index != -1)
                departments.RemoveAt(index);
            
            return departments;
        }

        private void journalReportHandler(ReportOptions options)
        {
            string reportName = String.Empty;
            string reportFileXml = String.Empty;
            string newfile = String.Empty;

            newfile = @"LedgerJournalNew";
            reportName = @"Ledger Journal";
            reportFileXml = reportPath + newfile + ".xml";
            GetAllAccountEntries(options);
            createTheReport(reportName, reportFileXml, builDataForJournalReport(options));
        }

        private void journalReportHandlerALL(ReportOptions options)
        {
            string reportName = String.Empty;
            string reportFileXml = String.Empty;
            string newfile = String.Empty;

            newfile = @"LedgerJournalNew";
            reportName = @"Ledger Journal";
            reportFileXml = reportPath + newfile + ".xml";
            GetAllAccountEntries(options);
            journalLedgerEntries = journalLedgerEntriesALL; 
            List<ReportLedgerJournalTable> dataForReports = new List<ReportLedgerJournalTable>();
            dataForReports.AddRange(builDataForJournalReport(options));
            // The first block is the "ALL DEPARTMENTS" summary over every departmental entry; its
            // last row is tagged so the report layout ends that section on a landscape page before
            // the per-department sections start.
            dataForReports[dataForReports.Count - 1].pageOptions = "LandscapePageEnd"; 

            foreach (var dept in depts)
            {
                // options is mutated here and stays set to the last department's id after the
                // loop; callers reusing this object will no longer see -2.
                options.idDept = dept.id;
                // Each department is filtered from the full departmental set fetched once, so the
                // database is read once per report rather than once per department.
                journalLedgerEntries = journalLedgerEntriesALL.FindAll(i => i.idDept == options.idDept);
                var lastDataForReports = builDataForJournalReport(options);
                //change end page is portrait
                lastDataForReports[lastDataForReports.Count - 1].pageOptions = "PortraitPageEnd";
                dataForReports.AddRange(lastDataForReports);
            }
            //make last page blank page
            dataForReports[dataForReports.Count - 1].pageOptions = "";

            createTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// This method is responsible for determining which type
        /// of report to print out. There are three choices: 1. Single Department 
        /// 2.Consolidated (multiple departments combined) or 3. All
        /// if options.idDept == -2 it means that All departments are chosen from the interface form.
        /// Else we will have a single department or a consolidated report.
        /// </summary>
        /// <param name="options"></param>
        private void printTheReport(ReportOptions options)
        {
            // With no departments left (after the "A" removal) the report falls back to
            // consolidated mode, so -2 or a department id cannot select an empty department list.
            if (depts.Count == 0)
                options.idDept = 0;

            // -2 means all departments; -1 is non-departmental only, 0 is consolidated, and any
            // other value is a single department id.
            if (options.idDept == -2) //all department
                journalReportHandlerALL(options);
            else
                journalReportHandler(options);

        }

        /// <summary>
        /// This method sets up the journal entry data to be 
        /// displayed in the report
        /// Required for displaying the report
        /// </summary>
        /// <param name="entries"></param>
        /// <returns></returns>
        private List<ReportLedgerJournalTable> setUpLedgerJournalEntry(List<ReportLedgerJournalTable> entries)
        {
            List<ReportLedgerJournalTable> singleJournalEntry = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable j = null;   
            j = new ReportLedgerJournalTable();
            // entries must be non-empty and the first row must have a date; the header row takes
            // its date, description and check number from the first row of the ledger only.
            j.dateEntryStr = entries[0].dateEntry.Value.ToString("MM/dd/yyyy");
            j.description = entries[0].description;
            j.checkNumber = entries[0].checkNumber;
            singleJournalEntry.Add(j);//header row of the journal entry
            // A row with both a debit and a credit amount appears in both lists; a row with both
            // zero appears in neither.
            var debitEntry = entries.FindAll(i => i.debitAmount != 0);
            singleJournalEntry.AddRange(setupDebitEntries(debitEntry));
            var creditEntry = entries.FindAll(i => i.creditAmount != 0);
            singleJournalEntry.AddRange(setupCreditEntries(creditEntry));
            return singleJournalEntry;
        }

        private void GetAllAccountEntries(ReportOptions options)
        {
            journalLedgerEntries = glc.populateLedgerJournalTable(options);
            // The full list is fetched a second time rather than shared, so removing idDept 0 rows
            // from the ALL list does not alter journalLedgerEntries.
            if (options.idDept == -2)//get all the entries
            {
                 journalLedgerEntriesALL = glc.populateLedgerJournalTable(options);
                 // Entries with idDept 0 are non-departmental and are excluded from the
                 // all-departments sections.
                 journalLedgerEntriesALL.RemoveAll(i => i.idDept == 0);
            }
        }

        /// <summary>
        /// Populates the ledger journal report rows
        /// and company information
        /// for a single department, combined departments  
        /// or all the departments
        /// </summary> 
        /// <param name="options">Populates a report option object 
        /// This object tells data what type of report/information for the ledger journal
        /// is needed</param>
        /// <returns></returns>
        private List<ReportLedgerJournalTable> builDataForJournalReport(ReportOptions options)
        {
            List<ReportLedgerJournalTable> dataForReports = new List<ReportLedgerJournalTable>();/*receive the journal entry data for reports*/
            JournalTable journalId = null;
            //handle single Journal
            if (options.optionsChosen == String.Empty)
            {
                // An empty journal choice selects only entries with idJournal 0; otherwise the
                // journal must exist, since a missing journalID leaves journalId null and the next
                // line throws.
                journalLedgerEntries = journalLedgerEntries.FindAll(i => i.idJournal == 0);
            }
            else
            {
                journalId = journals.Find(i => i.journalID == options.optionsChosen);
                // journalLedgerEntries is overwritten with the filtered list, so repeated calls
                // keep narrowing the same field; the ALL handler resets it before each call for
                // that reason.
                journalLedgerEntries = journalLedgerEntries.FindAll(i => i.idJournal == journalId.id);
            }

            //handle single department
            
            if (options.idDept == 0)//consolidated: keep all entries.
            {
            }
            else if (options.idDept == -1)//no departmental entries.
            {
                journalLedgerEntries = journalLedgerEntries.FindAll(i => i.idDept == 0);
            }
            else if (options.idDept == -2){   //all departments: entries are already selected.
                
            }
            else //single department is selected
                journalLedgerEntries = journalLedgerEntries.FindAll(i => i.idDept == options.idDept);

            // The flag is never reset to false, so once a special-case report runs, later reports
            // from this form also print extra descriptions.
            if (options.specialCase)
                printExtraDescription = true;

            //one entry per ledger
            var journalEntries = journalLedgerEntries.GroupBy(x => x.idLedger).Select(x => x.First()).ToList();
            foreach (var singleEntry in journalEntries)
            {
               //bring back a specific journal entry not group
               dataForReports.AddRange(setUpLedgerJournalEntry(journalLedgerEntries.FindAll(i => i.idLedger == singleEntry.idLedger)));
            }

            //create a sum for debitAmount and creditAmount
            var singleEntryClone = new ReportLedgerJournalTable();
            singleEntryClone.debitAmountStr = "DEBIT: ";
            singleEntryClone.creditAmountStr = "CREDIT: ";
            // This row only carries the DEBIT/CREDIT labels; the next row carries the grand
            // totals.
            dataForReports.Add(singleEntryClone);

            var singleEntryClone2 = new ReportLedgerJournalTable();
            singleEntryClone2.type = "Totals: ";
            // Grand totals cover all filtered entries, e.g. debits 100.00 and 50.25 give "150.25";
            // with no entries both totals read "0.00".
            singleEntryClone2.debitAmountStr = journalLedgerEntries.Sum(i => i.debitAmount).ToString("F2");
            singleEntryClone2.creditAmountStr = journalLedgerEntries.Sum(i => i.creditAmount).ToString("F2");
            dataForReports.Add(singleEntryClone2);

            string deptInformation = String.Empty;
            MainDepartmentsTable dept = null;
            // Consolidated (0) adds no department text to the subtitle; an unknown department id
            // also leaves it empty.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptInformation = "NON -DEPARTMENT REPORT";
                else if (options.idDept == -2){
                    deptInformation = "ALL DEPARTMENTS REPORT";
                }
                else{
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptInformation = dept.departmentName + " (" + dept.departmentID + ") ALL";
                }
            }
            
            string subTitle = String.Empty;
            //check to see if first a Special Journal has been chosen
            string specialJournal = "JOURNAL REPORT";
            if (options.optionsChosen != String.Empty)
            {
                JournalTable jt = journals.Find(i => i.journalID == options.optionsChosen);
                if (jt != null)
                {
                    specialJournal = "(" + jt.journalID + ") Journal - " + jt.journalName + " -";
                }
            }

            string businessName = GetCompanyName();
            // The page-count flag is read from the numericSortVendors setup field.
            bool showPageCount = glSetup.numericSortVendors;

            // Taken once so every row shows the same timestamp.
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();
            // The opening parenthesis has no closing one in the code; with a single department the
            // result reads like "JOURNAL REPORTSales (S1) ALL (01/01/2024 - 01/31/2024".
            subTitle = specialJournal + deptInformation + " (" +
            options.startDate.Value.ToString("MM/dd/yyyy") + " - " + options.endDate.Value.ToString("MM/dd/yyyy");

            // Header fields are copied onto every row because the report binds each row as a
            // record and reads header values from the data.
            for (int i = 0; i < dataForReports.Count; i++)
            {
                dataForReports[i].subTitle = subTitle;
                dataForReports[i].businessName = businessName;
                dataForReports[i].preparedBy = glSetup.preparedBy;
                dataForReports[i].closingStatement = glSetup.closingStatement;
                dataForReports[i].dateAndTime = dateAndTime;
                dataForReports[i].showPageCount = showPageCount;
            }
            
           return dataForReports;
        }

        /// <summary>
        /// Populates a Journal Activity Report (consolidated or single department) Iteration - 2 
        /// and other miscellaneous data - parameters
        /// </summary> 
        /// <param name="options">Populates a report option object 
        /// This object tells data what type of report/information for the ledger journal
        /// is needed</param>
        /// <returns></returns>
        private List<ReportLedgerJournalTable> builDataForJournalActivityReport2(ReportOptions options)
        {
            List<ReportLedgerJournalTable> dataForReports = new List<ReportLedgerJournalTable>();
            List<ReportLedgerJournalTable> journalEntriesByMonth = new List<ReportLedgerJournalTable>();
            // Activity variant: fetches entries per journal through the overload taking the
            // journal id, and returns an empty list when the journal is not found.
            JournalTable journalId = journals.Find(i => i.journalID == options.optionsChosen);
            if (journalId != null)
            {
                journalEntriesByMonth = glc.populateLedgerJournalTable(options, journalId.id);//get all the entries

                //handle single department
                if (options.idDept == -1)
                {
                    journalEntriesByMonth = journalEntriesByMonth.FindAll(i => i.idDept == 0);
                }
                else
                    journalEntriesByMonth = journalEntriesByMonth.FindAll(i => i.idDept == options.idDept);

                if (options.specialCase)
                    printExtraDescription = true;

                //one entry per ledger
                var journalEntries = journalEntriesByMonth.GroupBy(x => x.idLedger).Select(x => x.First()).ToList();
                foreach (var singleEntry in journalEntries)
                {
                    //bring back a specific journal entry not group
                    dataForReports.AddRange(setUpLedgerJournalEntry(journalEntriesByMonth.FindAll(i => i.idLedger == singleEntry.idLedger)));
                }

                //create a sum for debitAmount and creditAmount
                var singleEntryClone = new ReportLedgerJournalTable();
                singleEntryClone.debitAmountStr = "DEBIT: ";
                singleEntryClone.creditAmountStr = "CREDIT: ";
                dataForReports.Add(singleEntryClone);

                var singleEntryClone2 = new ReportLedgerJournalTable();
                singleEntryClone2.type = "Totals: ";
                singleEntryClone2.debitAmountStr = journalEntriesByMonth.Sum(i => i.debitAmount).ToString("F2");
                singleEntryClone2.creditAmountStr = journalEntriesByMonth.Sum(i => i.creditAmount).ToString("F2");
                dataForReports.Add(singleEntryClone2);

                string deptInformation = String.Empty;
                MainDepartmentsTable dept = null;
                if (options.idDept != 0)
                {
                    if (options.idDept == -1)
                        deptInformation = "NON -DEPARTMENT REPORT";
                    else
                    {
                        dept = depts.Find(i => i.id == options.idDept);
                        if (dept != null)
                            deptInformation = dept.departmentName + " (" + dept.departmentID + ") ALL";
                    }
                }
                string subTitle = String.Empty;
                //check to see if first a Special Journal has been chosen
                string specialJournal = String.Empty;
                if (options.optionsChosen != String.Empty)
                {
                    JournalTable jt = journals.Find(i => i.journalID == options.optionsChosen);
                    if (jt != null)
                    {
                        specialJournal = "(" + jt.journalID + ") Journal - " + jt.journalName + " -";
                    }
                }

                string businessName = GetCompanyName();
                bool showPageCount = glSetup.numericSortVendors;
                string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

                subTitle = specialJournal + deptInformation + " (" +
                options.startDate.Value.ToString("MM/dd/yyyy") + " - " + options.endDate.Value.ToString("MM/dd/yyyy");

                for (int i = 0; i < dataForReports.Count; i++)
                {
                    dataForReports[i].subTitle = subTitle;
                    dataForReports[i].businessName = businessName;
                    dataForReports[i].preparedBy = glSetup.preparedBy;
                    dataForReports[i].closingStatement = glSetup.closingStatement;
                    dataForReports[i].dateAndTime = dateAndTime;
                    dataForReports[i].showPageCount = showPageCount;
                }
            }
            return dataForReports;
        }

        /// <summary>
        /// bring back the company name
        /// </summary>
        /// <returns></returns>
        private string GetCompanyName()
        {
            // Returns an empty name when business info could not be loaded so the header still
            // renders.
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return String.Empty;
        }

        /// <summary>
        /// bring back the company name with its id
        /// </summary>
        /// <returns></returns>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " (" + mainBusinessInfo.businessID + ")";
            else
                return String.Empty;
        }
        /// <summary>
        /// for each ledger there can be multiple debits entries.
        /// Get all the debit entries for each ledger
        /// </summary>
        /// <param name="journalDebitEntries"></param>
        /// <returns></returns>
        private List<ReportLedgerJournalTable> setupDebitEntries(List<ReportLedgerJournalTable> journalDebitEntries)
        {
            List<ReportLedgerJournalTable> singleJournalEntryDebitEntries = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable j = null;
            foreach (ReportLedgerJournalTable singleDebitEntry in journalDebitEntries)
            {
                j = new ReportLedgerJournalTable();
                if (printExtraDescription)
                {
                    // Only debit rows carry the additional description; credit rows never do.
                    if(singleDebitEntry.additionalEntryDesc != String.Empty)
                         j.description = singleDebitEntry.additionalEntryDesc;
                }
                    
                // An account number of 0 prints blank instead of "0".
                j.debitAccountNumberStr = singleDebitEntry.debitAccountNumber == 0 ? String.Empty : singleDebitEntry.debitAccountNumber.ToString();
                j.debitAmount = singleDebitEntry.debitAmount;
                j.debitAmountStr = singleDebitEntry.debitAmount.ToString("F2");
                singleJournalEntryDebitEntries.Add(j);
            }
            //add totalRow for debits 
            var debitTotalRow = new ReportLedgerJournalTable();
            // The SUB-TOTAL label and its amount are two separate rows, so the layout prints the
            // label above the sum.
            debitTotalRow.debitAmountStr = "SUB-TOTAL";
            singleJournalEntryDebitEntries.Add(debitTotalRow);

            var debitSum = new ReportLedgerJournalTable();
            // Sum over an empty debit list gives "0.00", so a ledger with no debits still shows a
            // zero subtotal.
            debitSum.debitAmountStr = journalDebitEntries.Sum(i => i.debitAmount).ToString("F2");
            singleJournalEntryDebitEntries.Add(debitSum);
            return singleJournalEntryDebitEntries;
        }

        /// <summary>
        /// for each ledger there can be multiple credit entries.
        /// Get all the credit entries for each ledger
        /// </summary>
        /// <param name="journalCreditEntries"></param>
        /// <returns></returns>
        private List<ReportLedgerJournalTable> setupCreditEntries(List<ReportLedgerJournalTable> journalCreditEntries)
        {
            List<ReportLedgerJournalTable> singleJournalEntryCreditEntries = new List<ReportLedgerJournalTable>();
            ReportLedgerJournalTable j = null;
            foreach (ReportLedgerJournalTable singleCreditEntry in journalCreditEntries)
            {
                j = new ReportLedgerJournalTable();
                j.creditAccountNumberStr = singleCreditEntry.creditAccountNumber == 0 ? String.Empty : singleCreditEntry.creditAccountNumber.ToString(); ;
                j.creditAmount = singleCreditEntry.creditAmount;
                j.creditAmountStr = singleCreditEntry.creditAmount.ToString("F2");
                singleJournalEntryCreditEntries.Add(j);
            }
            //add totalRow for credits 
            var creditTotalRow = new ReportLedgerJournalTable();
            creditTotalRow.creditAmountStr = "SUB-TOTAL";
            singleJournalEntryCreditEntries.Add(creditTotalRow);

            var creditSum = new ReportLedgerJournalTable();
            // Same as debits: an empty credit list yields "0.00".
            creditSum.creditAmountStr = journalCreditEntries.Sum(i => i.creditAmount).ToString("F2");
            singleJournalEntryCreditEntries.Add(creditSum);
            return singleJournalEntryCreditEntries;
        }

        /// <summary>
        /// Creates the report from the prepared data
        /// and shows it in the print preview
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportLedgerJournalTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }
        /// <summary>
        /// print the report
        /// </summary>
        /// <param name="reportName"></param>
        /// <param name="reportFileXml"></param>
        /// <param name="reportData"></param>
        private void generateTheReport(string reportName, string reportFileXml,
            List<ReportLedgerJournalTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog pdlg = new CoolPrintPreviewDialog())
            {

                C1.C1Report.C1Report theReport = new C1.C1Report.C1Report();
                // The dialog's inner preview control is found by type to hook paging; if none is
                // found the unattached control created above is used and its handlers have no
                // effect.
                foreach (Control preview in pdlg.Controls)
                {
                    if (preview is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)preview;
                        break;
                    }
                }

                //sets the scroll to zero so when the report loads it is at the top
                cPrintPreviewControl.AutoScroll = false;
                //page through the report with the mouse wheel
                cPrintPreviewControl.MouseWheel +=
                    new System.Windows.Forms.MouseEventHandler(
                    (sender, e) =>
                    {
                        // Scroll is reset on every wheel step so each page starts at the top;
                        // scrolling within a page is allowed only when zoom is above 1.
                        cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

                        //Get the current status
                        double zoom = cPrintPreviewControl.Zoom;

                        //Control the autoscrolling using given conditions
                        if (zoom > 1)
                            cPrintPreviewControl.AutoScroll = true;
                        else
                            cPrintPreviewControl.AutoScroll = false;


                        // Wheel up goes back a page, stopping at the first page; wheel down
                        // advances with no upper bound check here.
                        if (e.Delta > 0)
                        {
                            //previous page
                            if (cPrintPreviewControl.StartPage > 0)
                                cPrintPreviewControl.StartPage--;
                        }
                        else
                        {
                            //next page
                            cPrintPreviewControl.StartPage++;
                        }
                    });
                // The layout is loaded from the XML file under reportPath; reportName must match a
                // report defined in that file.
                theReport.Load(reportFileXml, reportName);
                theReport.DataSource.Recordset = reportData;
                pdlg.Document = theReport.Document;
                pdlg.WindowState = FormWindowState.Maximized;
                pdlg.ShowDialog();

            }
        }
    }//End of Class
}//End of namespace
