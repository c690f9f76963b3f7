/*
 * Builds and outputs a bank reconciliation list-of-checks report from BankRecTable credit entries.
 * initData loads the GL setup and business info and stores the output choice. printTheReport turns
 * each entry into a ReportBankRecTable row with its amount in a cleared or a not-cleared column.
 * It appends label, subtotal, spacer, count and total rows, stamps a shared header onto all rows,
 * and passes the list to a C1Report layout loaded from XML. The input list must hold at least one
 * entry, since its first element is read for the detail check and the header.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportBankRecListOfChecks : Form
    {
        private string reportPath;
        private MainBusinessInfoTable mainBusinessTable;
        private GLSetupTable glSetUp;
        private GLController glController;
        /// <summary>
        /// An empty value opens a maximized preview, "Print Action" prints directly, and any other
        /// value is the PDF output path.
        /// </summary>
        private string pdfFileName;
        private GLCustomReportInfo customerReportInfo;
        private System.ComponentModel.IContainer components;

        public frmReportBankRecListOfChecks()
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            pdfFileName = string.Empty;
            customerReportInfo = null;
            components = null;

            InitializeComponent();
        }

        public frmReportBankRecListOfChecks(List<BankRecTable> bankRecCreditEntries, string fileName)
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            pdfFileName = string.Empty;
            customerReportInfo = null;
            components = null;

            InitializeComponent();
            initData(fileName);
            printTheReport(bankRecCreditEntries);
        }

        public frmReportBankRecListOfChecks(List<BankRecTable> bankRecCreditEntries, string fileName, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            pdfFileName = string.Empty;
            customerReportInfo = null;
            components = null;
            // reportInfo is stored before the build so that its overrides reach the header rows.
            customerReportInfo = reportInfo;

            InitializeComponent();
            initData(fileName);
            printTheReport(bankRecCreditEntries);
        }

        public void initData(string fileName)
        {
            pdfFileName = fileName;
            glController = new GLController();
            glSetUp = glController.populateGLSetup();
            mainBusinessTable = glController.populateMainBusinessInfo();
        }

        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + @" - " + mainBusinessTable.businessID + @" -";
            else
                return string.Empty;
        }

        /// <summary>
        /// Formats amounts with a thousands separator: 1234.5 becomes "1,234.50". Zero is
        /// special-cased because the two integer placeholders would otherwise render it as "00.00".
        /// </summary>
        private string numToString(decimal number)
        {
            string str = string.Empty;

            if (number == 0) str = "0.00";
            else str = number.ToString("0,0.00");

            return str;
        }

        /// <summary>
        /// Output order is the detail rows, then a column-label row, a subtotal row, two spacers,
        /// the check count, the cleared and not-cleared amounts, a rule line and a grand total.
        /// </summary>
        private List<ReportBankRecTable> buildDataForBankRecListOfChecks(List<BankRecTable> bankRecCreditEntries)
        {
            List<ReportBankRecTable> bankRecOutputList = new List<ReportBankRecTable>();
            ReportBankRecTable newItem = null;
            int outstandingCheckCount = 0;

            // If the first entry's idLedgerDetails is 0, no detail rows are built and the count
            // stays 0. The summary rows are still added, and their sums come out as 0.
            if (bankRecCreditEntries[0].idLedgerDetails != 0)
            {
                // Counts every input entry, whether cleared or not.
                outstandingCheckCount = bankRecCreditEntries.Count;
                for (int i = 0; i < bankRecCreditEntries.Count; i++ )
                {
                    newItem = new ReportBankRecTable();
                    // Each amount goes into exactly one column and the other stays at its default,
                    // so the sums below add each amount once.
                    if (bankRecCreditEntries[i].cleared == true)
                    {
                        newItem.clearedAmount = bankRecCreditEntries[i].creditAmount;
                        newItem.clearedAmountStr = numToString(newItem.clearedAmount);
                    }
                    else
                    {
                        newItem.notClearedAmount = bankRecCreditEntries[i].creditAmount;
                        newItem.notClearedAmountStr = numToString(newItem.notClearedAmount);
                    }
                    // A null entry date leaves the row's date unset rather than failing.
                    if (bankRecCreditEntries[i].entryDate != null)
                       newItem.entryDate = bankRecCreditEntries[i].entryDate.Value.ToString("yyyy-MM-dd");
                    newItem.vendorDescription = bankRecCreditEntries[i].vendorDescription;
                    newItem.checkNumber = bankRecCreditEntries[i].checkNumber;
                    bankRecOutputList.Add(newItem);
                }
            }

            // Column-label row above the subtotals. Its amounts stay at their defaults, so it adds
            // nothing to the sums.
            ReportBankRecTable emptyEntry = new ReportBankRecTable();
            emptyEntry.clearedAmountStr = "Cleared Check";
            emptyEntry.notClearedAmountStr = "Not-Cleared Check";
            bankRecOutputList.Add(emptyEntry);

            // Example: cleared checks of 100 and 20 plus a not-cleared check of 50 give numSum 120
            // and numSumNotCleared 50.
            decimal numSum = bankRecOutputList.Sum(i => i.clearedAmount);
            decimal numSumNotCleared = bankRecOutputList.Sum(i => i.notClearedAmount);

            ReportBankRecTable sumEntry = new ReportBankRecTable();
            sumEntry.clearedAmountStr = numToString(numSum);
            sumEntry.notClearedAmountStr = numToString(numSumNotCleared);
            sumEntry.type = "Subtotal";
            sumEntry.vendorDescription = "Outstanding Checks";
            bankRecOutputList.Add(sumEntry);

            // Two blank spacer rows, made of the same instance added twice.
            ReportBankRecTable emptyEntry2 = new ReportBankRecTable();
            bankRecOutputList.Add(emptyEntry2);

            bankRecOutputList.Add(emptyEntry2);

            // For the summary rows, the checkNumber field carries the displayed value as text, and
            // type labels each row for the layout.
            ReportBankRecTable outstandingChecksEntry = new ReportBankRecTable();
            outstandingChecksEntry.vendorDescription = "Number of Outstanding Checks";
            outstandingChecksEntry.checkNumber = outstandingCheckCount.ToString();
            outstandingChecksEntry.type = "Numbers";
            bankRecOutputList.Add(outstandingChecksEntry);

            ReportBankRecTable clearedEntry = new ReportBankRecTable();
            clearedEntry.vendorDescription = "Amount of Cleared Checks";
            clearedEntry.checkNumber = numSum.ToString("0,0.00");
            clearedEntry.type = "Currency";
            bankRecOutputList.Add(clearedEntry);

            ReportBankRecTable notClearedEntry = new ReportBankRecTable();
            notClearedEntry.vendorDescription = "Amount of Not-Cleared Checks";
            notClearedEntry.checkNumber = numSumNotCleared.ToString("0,0.00");
            notClearedEntry.type = "Currency";
            bankRecOutputList.Add(notClearedEntry);

            ReportBankRecTable emptyEntry3 = new ReportBankRecTable();
            emptyEntry3.checkNumber = "-----------------------------------";
            bankRecOutputList.Add(emptyEntry3);

            ReportBankRecTable totalEntry = new ReportBankRecTable();
            // Grand total of both columns. With the example sums of 120 and 50, this shows
            // "170.00".
            totalEntry.checkNumber = (numSumNotCleared + numSum).ToString("0,0.00");
            totalEntry.type = "Subtotal";
            bankRecOutputList.Add(totalEntry);

            string reportName = @"Report List of Checks";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + @"  " + DateTime.Now.ToLongTimeString();

            // Overrides apply only when the info object exists and its changedValues flag is set.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues == true)
                {
                    reportName = @"Report List of Checks [User Mod]";
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }

            // Header values are written onto every row, including the summary rows. The account
            // and date come from the first input entry, whose timeStamp must have a value or the
            // Value read throws.
            for (int i = 0; i < bankRecOutputList.Count; i++)
            {
                bankRecOutputList[i].businessName = getCompanyName();
                bankRecOutputList[i].reportName = reportName;
                bankRecOutputList[i].preparedBy = preparedBy;
                bankRecOutputList[i].closingStatement = closingStatement;
                bankRecOutputList[i].dateAndTime = dateAndTime;
                bankRecOutputList[i].accountNumber = bankRecCreditEntries[0].acctNumber;
                bankRecOutputList[i].bankRecDate = bankRecCreditEntries[0].timeStamp.Value.ToString("yyyy-MM-dd");
            }

            return bankRecOutputList;
        }

        public void printTheReport(List<BankRecTable> bankRecCreditEntries)
        {
            string reportName = "GL_BankRecListOfChecks";
            string reportFileXml = string.Empty;
            string xx = string.Empty;
            xx = @"ReportFormBRASB.xml";
            reportFileXml = reportPath + xx + @"/GL_BankRecListOfChecks.xml";

            createTheReport(reportName, reportFileXml, buildDataForBankRecListOfChecks(bankRecCreditEntries));
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> dataForReports)
        {
            if (dataForReports == null) return;
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Same dispatch as the printing choice held in pdfFileName. The dialog is disposed when
        /// the using block ends, whichever branch ran.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> reportData)
        {
            CoolPrintPreview.CoolPrintPreviewControl coolPreview = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog printPrvDlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;

                if (pdfFileName == string.Empty)
                {
                    printPrvDlg.Document = report1.Document;
                    printPrvDlg.WindowState = FormWindowState.Maximized;
                    printPrvDlg.ShowDialog();
                }
                else if (pdfFileName == "Print Action")
                {
                    report1.Print();
                }
                else
                {
                    report1.RenderToFile(pdfFileName, C1.C1Report.FileFormatEnum.PDF);
                }
            }
        }

        /// <summary>
        /// Disposes the designer container only on an explicit dispose, then lets the base Form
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

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Text = "frmReportBankRecListOfChecks";
        }
    }
}
