/*
 * Loads general-ledger data and shows a cash receipts report in a print preview dialog. The
 * options constructor first runs initData, then printTheReport. initData reads setup, accounts,
 * master balances and cash receipts into fields; the receipts are loaded from the start of the
 * financial year that contains the requested start date. buildDataForCashReceiptsReport then turns
 * the requested date range into report rows. It works out the opening balance from the GL master
 * rows plus the receipts dated before the start date. generateTheReport loads the report
 * definition, binds the rows and shows a maximized preview.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using CoolPrintPreview;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportCashReceipts : Form
    {
        /// <summary>
        /// Folder that holds the report definition files; the report file name is appended to it
        /// directly, so it needs its own trailing separator.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Receipts from the start of the financial year onward, sorted by check date; they feed
        /// both the printed rows and the opening-balance adjustment. It stays null when initData
        /// returns early, and printTheReport checks for that.
        /// </summary>
        private List<ReportCashReceiptsTable> allCashReceipts;
        private List<GLMasterTable> masterTable;
        private List<GLGroupChartOfAccountsTable> gcoas;
        private List<ChartOfAccountsTable> coas;
        private GLSetupTable glSetUp;
        private MainBusinessInfoTable mainBusinessTable;
        /// <summary>
        /// Created in initData; getAccountNumber also uses it later, for each receipt row.
        /// </summary>
        private GLController glc;          

        /// <summary>
        /// Only sets up the form and empty fields; no data is loaded and no report is shown.
        /// </summary>
        public frmReportCashReceipts()
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            allCashReceipts = null;
            masterTable = null;
            gcoas = null;
            coas = null;
            glSetUp = null;
            mainBusinessTable = null;
            glc = null;            
        }

        /// <summary>
        /// Loads the data and shows the modal preview from inside the constructor, so the report is
        /// shown before the caller gets the form back.
        /// </summary>
        public frmReportCashReceipts(ReportOptions options)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            allCashReceipts = null;
            masterTable = null;
            gcoas = null;
            coas = null;
            glSetUp = null;
            mainBusinessTable = null;
            glc = null;
            initData(options);
            printTheReport(options);            
        }

        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Ensure that we have a valid start month (between 1 and 12)
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Start month must be between 1 and 12", nameof(startMonthOfFinancialYear));

            // Start with the start of the current financial year
            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // If the current month is before the start of the financial year, subtract one year
            if (date.Month < startMonthOfFinancialYear)
            {
                // Example: date 15 March 2023 with start month 7 gives 1 July 2023, which is moved
                // back to 1 July 2022.
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);
            }

            return startOfFinancialYear;
        }

        /// <summary>
        /// Shows an error, then opens the setup dialog modally; the caller reads the setup again
        /// once the dialog closes.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("GL Setup information is missing.\nPlease enter information in GL Setup..."
                    , "Save Warning",MessageBoxButtons.OK,MessageBoxIcon.Error);

            frmGLSetupInformationAndOptions frm = new frmGLSetupInformationAndOptions();
            frm.VisualStyle = VeltaTec.visualStyle;
            frm.ShowDialog();
        }
        public void initData(ReportOptions options)
        {

            // A new controller on each call; every populate call below goes through it.
            glc = new GLController();

            glc.initDataForReports();

            // Holds a widened copy of the request: same end date and account range, but the start
            // moves back to the start of the financial year. The earlier receipts are needed to
            // build the opening balance.
            ReportOptions newOptions = new ReportOptions();

            glSetUp = glc.populateGLSetup();
            // If GL Setup has no year end, the user is sent to the setup dialog and the setup is
            // read again. If it is still empty, no data is loaded and no report is printed.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    return;
            }


            // Chart of accounts, GL master rows and group accounts are cached here, so the later
            // lookups work in memory.
            coas = glc.populateChartOfAccounts();
            masterTable = glc.populateGLMaster();
            gcoas = glc.populateGroupChartOfAccounts();
            // Read once more here, so every later use sees the setup as it was after any dialog
            // edit.
            glSetUp = glc.populateGLSetup();

            mainBusinessTable = glc.populateMainBusinessInfo();

            // With a December year end, the load starts on 1 January of the requested start date's
            // year.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                newOptions.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            }
            else
            {                
                // The year end is parsed as a month number; a non-numeric value throws
                // FormatException. The next month is the first month of the financial year.
                // Example: "6" gives 6 % 12 + 1 = 7, so a 15 March 2023 start loads from 1 July
                // 2022.
                int year = int.Parse(glSetUp.businessYearEnd);
                var startOfFinancialYear = GetStartOfFinancialYear(options.startDate.Value, year % 12 + 1);
                newOptions.startDate = startOfFinancialYear;
            }            
            
            newOptions.endDate = options.endDate;
            newOptions.startAccountNumber = options.startAccountNumber;
            newOptions.endAccountNumber = options.endAccountNumber;

            allCashReceipts = glc.populateCashReceiptsTable(newOptions);
            // Sorting by check date keeps the detail lines in date order, since they are built in
            // list order.
            allCashReceipts = allCashReceipts.OrderBy(i => i.checkDate).ToList();
        }

        /// <summary>
        /// Does nothing when no receipts were loaded, or when the option is anything other than
        /// "CashReceiptsReport".
        /// </summary>
        public void printTheReport(ReportOptions options)
        {
            string reportNameXml = "reportCashReceipts";
            string reportFileXml = String.Empty;
            string holdName = String.Empty;          

            if (allCashReceipts == null)
                return;

            if (options.optionsChosen.Equals("CashReceiptsReport"))
            {
                holdName = "cashReceipts";
                // The definition file is reportPath plus "cashReceipts.xml"; reportNameXml names
                // the report inside that file.
                reportFileXml = reportPath + holdName + ".xml";
                createTheReport(reportNameXml, reportFileXml, buildDataForCashReceiptsReport(options));
            }
           
        }

        /// <summary>
        /// Builds one detail row for each non-credit receipt in the requested date range, followed
        /// by a totals row. Every row also carries the header and summary values, so the report
        /// definition can read them from any row.
        /// </summary>
        private List<ReportCashReceiptsTable> buildDataForCashReceiptsReport(ReportOptions options)
        {
            string reportDate = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();
            var ctReport = new List<ReportCashReceiptsTable>();            
            // Narrows the year-to-date list back down to the requested range, with both ends
            // included.
            List<ReportCashReceiptsTable> debitData = allCashReceipts.FindAll(i => i.checkDate >= options.startDate && i.checkDate <= options.endDate);
            // The header shows the name of the first account in the range; it stays blank if that
            // number is not in the chart.
            ChartOfAccountsTable headerCOA = coas.Find(i => i.accountNumber == options.startAccountNumber);
            ReportCashReceiptsTable newValue = null;
            ReportCashReceiptsTable newRow = null;
            Decimal openingBalance = Decimal.Zero;
            Decimal depositTotal = Decimal.Zero;
            Decimal creditTotal = Decimal.Zero;
            Decimal netTotal = Decimal.Zero;
            bool isSameAccount = false;
            String CompanyName = String.Empty;
            bool showPageCount = false;

            foreach (var data in debitData)
            {

                // Only debit entries become detail lines; credit entries still count in the totals
                // below.
                if (data.credit == false)
                {
                    newValue = new ReportCashReceiptsTable();
                    newValue.typeStr = "-";
                    newValue.referenceNumStr = data.referenceNumStr;
                    // Looks up the credit-side account for this receipt's ledger, which means one
                    // controller query per row.
                    newValue.creditAcctNumStr = getAccountNumber(data.idLedger);
                    newValue.checkDateStr = getDate(data.checkDate);
                    newValue.sourceDescription = data.sourceDescription;
                    newValue.depositAmountStr = data.debitAmount.ToString("N2");
                    ctReport.Add(newValue);
                }
            }

            newRow = new ReportCashReceiptsTable();
            newRow.referenceNumStr = "";
            newRow.typeStr = "*Totals*";
            if (debitData.Count != 0)
                newRow.depositAmountStr = debitData.Sum(i => i.debitAmount).ToString("C2");
            else
                newRow.depositAmountStr = "$0.00";
            ctReport.Add(newRow);

            openingBalance = getCurrentBalance(options);           
            depositTotal = debitData.Sum(i => i.debitAmount);
            // Credits are turned positive before they are subtracted. Example: opening 1,000.00,
            // deposits 250.00 and credit sum -100.00 give a closing balance of 1,150.00.
            creditTotal = Math.Abs(debitData.Sum(i => i.creditAmount));
            netTotal = openingBalance + depositTotal - creditTotal;

            // With a single account, the end account number is left blank in the header.
            if (options.startAccountNumber == options.endAccountNumber)
                isSameAccount = true;

            CompanyName = GetCompanyName();
            // The page-count flag is copied from the setup's numericSortVendors value.
            showPageCount = glSetUp.numericSortVendors;
            for (int ctr = 0; ctr < ctReport.Count; ctr++)
            {
                ctReport[ctr].headerAcctNumberStartStr = (options.startAccountNumber).ToString();
                if (headerCOA != null)
                    ctReport[ctr].headerAcctNameStr = headerCOA.accountName;

                if (isSameAccount)
                {
                    ctReport[ctr].headerAcctNumberEndStr = "";
                }else
                {
                    ctReport[ctr].headerAcctNumberEndStr = (options.endAccountNumber).ToString();
                }
                ctReport[ctr].startDateStr = options.startDate.Value.ToShortDateString();
                ctReport[ctr].endDateStr = options.endDate.Value.ToShortDateString();
                ctReport[ctr].businessName = CompanyName;
                ctReport[ctr].preparedBy = glSetUp.preparedBy;
                ctReport[ctr].closingStatement = glSetUp.closingStatement;
                ctReport[ctr].cashBalanceStartStr = openingBalance.ToString("N2");
                ctReport[ctr].plusDepositsStr = depositTotal.ToString("N2");
                ctReport[ctr].minusTotalChecksStr = creditTotal.ToString("N2");
                ctReport[ctr].cashBalanceEndStr = netTotal.ToString("N2");
                ctReport[ctr].dateAndTime = reportDate;
                ctReport[ctr].showPageCount = showPageCount;
            }
            return ctReport;
        }

        /// <summary>
        /// Returns the business name alone, or an empty string when no business info was loaded.
        /// </summary>
        private string GetCompanyName()     
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else return string.Empty;
        }
        /// <summary>
        /// Returns the name and business ID followed by " &amp; ", or an empty string when no
        /// business info was loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " " + mainBusinessTable.businessID + " & ";
            else return string.Empty;
        }
        /// <summary>
        /// Opening balance at the report start date: the master opening balance for the financial
        /// year, plus receipts from the year's start up to the day before the start date. When the
        /// start date is the first day of the financial year, only the master balance is used.
        /// </summary>
        private decimal getCurrentBalance(ReportOptions options)
        {
            DateTime StartDate = DateTime.Now;
            decimal currentBalanceBeforeOpeningDate = Decimal.Zero;
            decimal totalAccountTotals = Decimal.Zero;

            // The opening-balance path treats "0" and "12" as a calendar year. The data-loading
            // path in initData treats "12" that way, and parses "0" as month 0, which gives start
            // month 1 and so the same 1 January start.
            if (glSetUp.businessYearEnd.Equals("0") || glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                StartDate = new DateTime(options.startDate.Value.Year, 1, 1);

                currentBalanceBeforeOpeningDate = getOpeningBalances(options, StartDate.Year);

                if (options.startDate.Value.Month == 1)
                {
                    if (options.startDate.Value.Day == 1)
                        return currentBalanceBeforeOpeningDate;
                    else
                    {
                        totalAccountTotals = getAccountTotalsFromGLEntries(options, StartDate);
                        return currentBalanceBeforeOpeningDate + totalAccountTotals;
                    }

                }
                else
                {
                    totalAccountTotals = getAccountTotalsFromGLEntries(options, StartDate);
                    return currentBalanceBeforeOpeningDate + totalAccountTotals;
                }
            }
            else
            {
                // Example: year end "6" gives financial-year start month 7; a report starting 1
                // July returns the master balance alone, while 15 March 2023 adds the receipts
                // from 1 July 2022 to 14 March 2023.
                int year = int.Parse(glSetUp.businessYearEnd);
                var startOfFinancialYear = GetStartOfFinancialYear(options.startDate.Value, year % 12 + 1);

                StartDate = startOfFinancialYear;

                // The master balance is looked up by the calendar year in which the financial year
                // starts.
                currentBalanceBeforeOpeningDate = getOpeningBalances(options, StartDate.Year);

                // year + 1 matches the start month from year % 12 + 1 for year-end values 0 to 11.
                if (options.startDate.Value.Month == year + 1)
                {
                    if (options.startDate.Value.Day == 1)
                        return currentBalanceBeforeOpeningDate;
                    else
                    {
                        totalAccountTotals = getAccountTotalsFromGLEntries(options, StartDate);
                        return currentBalanceBeforeOpeningDate + totalAccountTotals;
                    }

                }
                else
                {
                    totalAccountTotals = getAccountTotalsFromGLEntries(options, StartDate);
                    return currentBalanceBeforeOpeningDate + totalAccountTotals;
                }

            }
        }

        /// <summary>
        /// Adds up the master opening balances of every chart account whose number falls within the
        /// requested range.
        /// </summary>
        private decimal getOpeningBalances(ReportOptions options, int year)
        {
            decimal openingBalance = Decimal.Zero;
            decimal cToalAccounts = Decimal.Zero;

            var theaoas = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            foreach (var chartOfAccount in theaoas)
            {
                openingBalance = getOpeningBalanceFromGLMaster(chartOfAccount.id, year);

                // Accounts numbered from the header account of group entry 3 through the total
                // account of group entry 5 have their sign flipped. This needs at least six group
                // entries.
                if (chartOfAccount.accountNumber >= gcoas[3].headerAccount && chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                    openingBalance = Decimal.MinusOne * openingBalance;

                cToalAccounts = cToalAccounts + openingBalance;

            }
            return cToalAccounts;
        }

        /// <summary>
        /// Sums the receipts from startDate to the day before the report start for each account in
        /// the range, matching on creditAcctNum. The same sign flip is applied as for the opening
        /// balances.
        /// </summary>
        private decimal getAccountTotalsFromGLEntries(ReportOptions options, DateTime startDate)
        {
            decimal accountTotal = Decimal.Zero;
            decimal allAccountTotals = Decimal.Zero;

            var cReceipts = new List<ReportCashReceiptsTable>();
            var cReceiptsTable = new List<ReportCashReceiptsTable>();

            var theaoas = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            // The day before the start date closes this window, so receipts on the start date
            // itself fall only in the report body.
            var endDate = options.startDate.Value.AddDays(-1);

            cReceipts = allCashReceipts.FindAll(i => i.checkDate >= startDate && i.checkDate <= endDate);

            foreach (var chartOfAccount in theaoas)
            {

                cReceiptsTable = cReceipts.FindAll(i => i.creditAcctNum == chartOfAccount.accountNumber);

                if (cReceiptsTable.Count != 0)
                {
                    // Debit and credit amounts are added together; credit amounts are stored with
                    // their own sign, as the Math.Abs in the report builder shows.
                    accountTotal = cReceiptsTable.Sum(i => i.debitAmount + i.creditAmount);

                    if (chartOfAccount.accountNumber >= gcoas[3].headerAccount && chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                        accountTotal = Decimal.MinusOne * accountTotal;

                    allAccountTotals = allAccountTotals + accountTotal;
                }
            }

            return allAccountTotals;
        }

        /// <summary>
        /// Returns the first non-zero opening balance among the master rows for this account and
        /// beginning year, or zero when none exists.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {
            List<GLMasterTable> GLMasteripArray = null;

            GLMasteripArray = masterTable.FindAll(i => i.idChartOfAccounts == idChartOfAccounts && i.beginningYear == year);

            if (GLMasteripArray.Count != 0)
            {
                foreach (var gLMaster in GLMasteripArray)
                {
                    if (gLMaster.openingBalance != Decimal.Zero)
                    {
                        return gLMaster.openingBalance;
                    }
                }
            }
            return Decimal.Zero;
        }

        /// <summary>
        /// Uses the first credit line of the ledger to look up its chart account number. It returns
        /// an empty string when there are no details, no credit lines, or the account is not in the
        /// chart.
        /// </summary>
        private string getAccountNumber(long idLedger)
        {
            List<LedgerDetailsTable> creditLedgerDetails = null;

            var allLedgerDetails = glc.populateLedgerDetailsByIdLedger(idLedger);
            if (allLedgerDetails.Count != 0)
                creditLedgerDetails = allLedgerDetails.FindAll(i => i.credit == true);

            if (creditLedgerDetails != null && creditLedgerDetails.Count != 0)
            {                
                var theChartOfAcct = coas.Find(i => i.id == creditLedgerDetails[0].idAccount);
                if (theChartOfAcct != null)
                    return theChartOfAcct.accountNumber.ToString();
            }
            return string.Empty;
        }

        /// <summary>
        /// Formats the date as yyyy-MM-dd; a null date gives an empty string.
        /// </summary>
        private string getDate(DateTime? holdDate)
        {
            DateTime theDate = new DateTime();

            if (holdDate != null)
            {
                theDate = holdDate.Value;
                return theDate.ToString("yyyy-MM-dd");
            }
            return string.Empty;
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportCashReceiptsTable> dataForReports)
        {
            if (dataForReports == null) return;

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Shows a modal preview that is disposed when it closes; the report engine draws its data
        /// from the list bound here.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportCashReceiptsTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog ppd = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();

                // Finds the dialog's own preview control, so scrolling and the wheel handler act
                // on the control the user sees.
                foreach (Control ctrl in ppd.Controls)
                {
                    if (ctrl is CoolPrintPreviewControl)
                    {
                        // Trying to get access to Print Preview Control
                        cPrintPreviewControl = (CoolPrintPreviewControl)ctrl;
                        break;
                    }
                }
                // To prevent the horizontal scroll bar.
                cPrintPreviewControl.AutoScroll = false;

                // To enable the mouse wheel
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    // Each wheel turn resets the scroll position and turns scrolling on only when
                    // zoomed past 100%.
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double mZoom = cPrintPreviewControl.Zoom;

                    if (mZoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;

                    // Wheel up moves back a page, never going below the first page; wheel down
                    // moves forward with no upper check here.
                    if (e.Delta > 0)
                    {
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            cPrintPreviewControl.StartPage--;
                        }
                    }
                    else
                    {
                        cPrintPreviewControl.StartPage++;
                    }
                };

                // The definition must be loaded before the data source is assigned and the
                // document handed to the dialog.
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;
                ppd.Document = report1.Document;
                ppd.WindowState = FormWindowState.Maximized;
                ppd.ShowDialog();
            }
        }

    }
}
