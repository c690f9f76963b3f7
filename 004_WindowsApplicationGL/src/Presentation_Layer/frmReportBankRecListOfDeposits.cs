/*
 * Turns a list of bank reconciliation debit entries into report rows and sends them to a C1Report
 * template, which is then previewed, printed silently or saved as a PDF. The constructors that
 * take entries call initData and then printTheReport, so the output happens while the form is
 * being constructed. The entries go through buildDataForBankRecListOfDeposits, which adds detail,
 * separator, total and summary rows and stamps shared header fields on every row. createTheReport
 * and generateTheReport then load the template. The fields pdfFileName, glSetUp, mainBusinessTable
 * and customerReportInfo carry state between these steps.
 */
using System;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using C1.C1Report;

using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;
using WindowsApplication_GL.Presentation_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBankRecListOfDeposits : Form
    {
        private string reportPath = VeltaTec.reportPath;
        private MainBusinessInfoTable mainBusinessTable = null;
        private GLSetupTable glSetUp = null;
        private GLController glController = null;

        /// <summary>
        /// Chooses the output mode in generateTheReport: empty shows a maximized preview,
        /// "PRINT_ME" prints silently, and any other value is used as the PDF output path.
        /// </summary>
        string pdfFileName = string.Empty;

        /// <summary>
        /// Optional overrides for the header fields. They apply only when changedValues is true.
        /// </summary>
        private GLCustomReportInfo customerReportInfo = null;

        /// <summary>
        /// Loads no data, so initData must run before printTheReport; otherwise glSetUp is still
        /// null when the header fields are read.
        /// </summary>
        public frmReportBankRecListOfDeposits()
        {
            InitializeComponent();
        }

        public frmReportBankRecListOfDeposits(List<BankRecTable> bankRecDebitEntries, string fileName)
        {
            InitializeComponent();

            // initData must come first because building the rows reads glSetUp and
            // mainBusinessTable.
            initData(fileName);
            printTheReport(bankRecDebitEntries);
        }

        public frmReportBankRecListOfDeposits(List<BankRecTable> bankRecDebitEntries, string fileName, GLCustomReportInfo reportInfo)
        {
            // Assigned before printTheReport so that the overrides are seen when the rows are
            // built.
            customerReportInfo = reportInfo;
            InitializeComponent();

            initData(fileName);
            printTheReport(bankRecDebitEntries);
        }

        public void initData(string fileName)
        {
            pdfFileName = fileName;
            glController = new GLController();
            glSetUp = glController.populateGLSetup();
            mainBusinessTable = glController.populateMainBusinessInfo();
        }

        /// <summary>
        /// Produces "name (ID #12)" from the main business info, or an empty string when none was
        /// loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " (ID #" + mainBusinessTable.businessID + ")";
            else
                return String.Empty;
        }

        /// <summary>
        /// Zero is shown as "0.00" with no currency symbol. Other values use the current culture's
        /// currency format, so 1234.5 becomes "$1,234.50" under en-US.
        /// </summary>
        private string numToString(decimal number)
        {
            string returnStr = string.Empty;
            if (number == 0)
                returnStr = "0.00";
            else
                returnStr = number.ToString("C");
            return returnStr;
        }

        /// <summary>
        /// Expects a non-empty list, because entry 0 is read for the ledger check and for the
        /// account number and timestamp. If entry 0 has idLedgerDetails of 0, no detail rows are
        /// added, and the count and totals all come out as zero.
        /// </summary>
        private List<ReportBankRecTable> buildDataForBankRecListOfDeposits(List<BankRecTable> bankRecDebitEntries)
        {
            List<ReportBankRecTable> returnList = new List<ReportBankRecTable>();
            ReportBankRecTable tempReportData = null;

            int totalNumOfEntries = 0;

            if (bankRecDebitEntries[0].idLedgerDetails != 0)
            {
                for (int i = 0; i < bankRecDebitEntries.Count; i++)
                {
                    // Set inside the loop, so it stays 0 when the loop is skipped.
                    totalNumOfEntries = bankRecDebitEntries.Count;
                    tempReportData = new ReportBankRecTable();

                    // Each entry's debitAmount goes into exactly one column, cleared or not
                    // cleared, depending on its flag.
                    if (bankRecDebitEntries[i].cleared == true)
                    {
                        tempReportData.clearedAmount = bankRecDebitEntries[i].debitAmount;
                        tempReportData.clearedAmountStr = numToString(tempReportData.clearedAmount);
                    }
                    else
                    {
                        tempReportData.notClearedAmount = bankRecDebitEntries[i].debitAmount;
                        tempReportData.notClearedAmountStr = numToString(tempReportData.notClearedAmount);
                    }

                    // entryDate is nullable, and a missing date leaves the column unset.
                    if (bankRecDebitEntries[i].entryDate != null)
                        tempReportData.entryDate = bankRecDebitEntries[i].entryDate.Value.ToString("MM/dd/yyyy");

                    tempReportData.vendorDescription = bankRecDebitEntries[i].vendorDescription;

                    tempReportData.checkNumber = bankRecDebitEntries[i].checkNumber;

                    returnList.Add(tempReportData);
                }
            }

            // ADD AN EXTRA ONE FOR UNDERLINES  
            tempReportData = new ReportBankRecTable();
            // The separator row carries zero amounts, so it does not change the sums that follow.
            tempReportData.clearedAmountStr = "--------------";
            tempReportData.notClearedAmountStr = "--------------";
            returnList.Add(tempReportData);

            // GETTING TOTAL CLEARED AMOUNT AND TOTAL NOT CLEARED AMOUNT
            decimal totalClearedAmount = returnList.Sum(i => i.clearedAmount);
            // Summed before the totals row is added, so the totals are not counted twice. For
            // example, cleared 100 and 50 with uncleared 25 gives 150 and 25.
            decimal totalNotClearedAmount = returnList.Sum(i => i.notClearedAmount);

            // ADDING TOTALS DATA TO REPORT TABLE
            tempReportData = new ReportBankRecTable();
            tempReportData.clearedAmountStr = numToString(totalClearedAmount);
            tempReportData.notClearedAmountStr = numToString(totalNotClearedAmount);
            tempReportData.type = "TOTAL";
            tempReportData.vendorDescription = "Total";
            returnList.Add(tempReportData);

            // This one blank instance is added twice, so both spacer rows are the same object.
            tempReportData = new ReportBankRecTable();
            // ADD AN EXTRA ONE
            returnList.Add(tempReportData);

            // ADD AN EXTRA ONE
            returnList.Add(tempReportData);

            // ADDING DATA TO REPORT
            tempReportData = new ReportBankRecTable();
            tempReportData.vendorDescription = "Total number of deposits:";
            tempReportData.checkNumber = totalNumOfEntries.ToString();
            // Summary rows put their value in checkNumber and the "    $" marker in type.
            tempReportData.type = "    $";
            returnList.Add(tempReportData);

            tempReportData = new ReportBankRecTable();
            tempReportData.vendorDescription = "Deposits erf:";
            // "N2" formats without a currency symbol, so 150 becomes "150.00".
            tempReportData.checkNumber = totalClearedAmount.ToString("N2");
            tempReportData.type = "    $";
            returnList.Add(tempReportData);

            tempReportData = new ReportBankRecTable();
            tempReportData.vendorDescription = "Deposits in transit (not cleared):";
            tempReportData.checkNumber = totalNotClearedAmount.ToString("N2");
            tempReportData.type = "    $";
            returnList.Add(tempReportData);

            tempReportData = new ReportBankRecTable();
            // ADD AN EXTRA ONE FOR UNDERLINES
            tempReportData.checkNumber = "============";
            returnList.Add(tempReportData);

            tempReportData = new ReportBankRecTable();
            // The grand total is cleared plus not cleared, which is 175 in the example above.
            tempReportData.checkNumber = (totalNotClearedAmount + totalClearedAmount).ToString("N2");
            tempReportData.type = "    $";
            returnList.Add(tempReportData);


            // UPDATE DATA IN REPORT
            string reportName = "Bank Reconciliation List of Deposits";

            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            // PROCESSING PASSED IN DATA
            if (customerReportInfo != null)
            {
                // The title is kept the same. Only the prepared-by text, closing statement and
                // date text are taken from the overrides.
                if (customerReportInfo.changedValues == true)
                {
                    reportName = "Bank Reconciliation List of Deposits";
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }

            // Every row, including spacers and summaries, gets the same header values, so the
            // template can read them from any record.
            for (int i = 0; i < returnList.Count; i++)
            {
                returnList[i].businessName = getCompanyName();
                returnList[i].reportName = reportName;
                returnList[i].preparedBy = preparedBy;
                returnList[i].closingStatement = closingStatement;
                returnList[i].dateAndTime = dateAndTime;

                returnList[i].accountNumber = bankRecDebitEntries[0].acctNumber;
                // Requires entry 0 to have a timeStamp, since .Value is read without a check. The
                // "hh" format is 12-hour with no AM/PM marker.
                returnList[i].bankRecDate = bankRecDebitEntries[0].timeStamp.Value.ToString("MM/dd/yyyy hh:mm:ss");
            }

            return returnList;
        }

        public void printTheReport(List<BankRecTable> bankRecDebitEntries)
        {
            string reportName = "BankRecListOfDeposits";
            string fileNameXML = string.Empty;

            string fileLocationAndName = string.Empty;

            // The template file name is fixed and is appended to reportPath.
            fileLocationAndName = "/BankRec_ListOfDeposits_LV1_17032021.xml";
            fileNameXML = reportPath + fileLocationAndName;

            // The rows are built before createTheReport runs. The builder always returns a list,
            // so the null check there does not stop this path.
            createTheReport(reportName, fileNameXML, buildDataForBankRecListOfDeposits(bankRecDebitEntries));
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> dataForReports)
        {
            if (dataForReports == null)
                return;

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> reportData)
        {
            // A new dialog is created and disposed on each call, but it is shown only in preview
            // mode.
            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();

                // Loads the report definition named reportName from the template file.
                report1.Load(reportFileXml, reportName);

                // Each ReportBankRecTable in the list becomes one record of the report.
                report1.DataSource.Recordset = reportData;

                PrintDocument testPrintDocument = new PrintDocument();

                if (pdfFileName == string.Empty)
                { 
                    dlg.Document = report1.Document;
                    dlg.WindowState = FormWindowState.Maximized;
                    dlg.ShowDialog();               
                }
                else if (pdfFileName == "PRINT_ME")
                {
                    // Silent print
                    report1.Print();
                }
                else
                {
                    // Writes the rendered report as a PDF to the path held in pdfFileName.
                    report1.RenderToFile(pdfFileName, C1.C1Report.FileFormatEnum.PDF);
                }
            }
        }

    }
}
