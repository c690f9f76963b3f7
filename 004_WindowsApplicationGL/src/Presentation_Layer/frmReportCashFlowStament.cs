/*
 * Builds a cash flow statement from general-ledger data and shows it in a print preview. initData
 * loads the chart of accounts, account groups, business info, GL setup, opening balances for the
 * end date's year and the period's cash-flow entries. buildDataForCashFlowStatementReport then
 * assembles the operating, investing and financing sections. Their totals are kept in fields so
 * the net-increase and closing-cash rows can add them, and every row gets the same header fields.
 * printTheReport walks the chosen options and binds the rows to a C1Report layout in a preview
 * dialog, while BuildStatement runs the same load and build without showing anything.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Linq;
using C1.C1Report;
using C1.C1Preview;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;
using C1.C1Preview.Export;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Acts both as the form whose constructors show the chosen reports and as a holder of loaded
    /// data for BuildStatement; initData fills the data fields and every builder method reads them.
    /// </summary>
    public class frmReportCashFlowStament : System.Windows.Forms.Form
    {
        /// <summary>
        /// Joined directly to the layout file name in printTheReport with no separator added, so
        /// this prefix has to end with a path separator.
        /// </summary>
        private string reportPath;
        private GLController glc = new GLController();

        /// <summary>
        /// Read by position at indexes 0, 6 and 11, so the group list needs at least twelve entries
        /// or those lookups throw ArgumentOutOfRangeException.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Stays null when the business year end is still unset after the setup prompt. The section
        /// helpers change its row objects in place and return them as report rows.
        /// </summary>
        private List<ReportCashFlowStamentTable> cashFlowStatementEntries = null;
        private List<GLMasterTable> masterEntries = null;
        private MainBusinessInfoTable mainBusinessInfo = null;
        private GLSetupTable glSetup = null;

        /// <summary>
        /// Set by the three section builders and read by netIncreaseInCashAndCashEquivalents and
        /// cashAsOf, so those two only give correct amounts after all three sections have been
        /// built in the same pass.
        /// </summary>
        private decimal totalAmountOperatingActivities = 0;
        private decimal totalAmountInvestingActivities = 0;
        private decimal totalAmountFinancingActivities = 0;

        /// <summary>
        /// Optional overrides for the report title, preparer, closing statement and timestamp; when
        /// null, the GL setup values are used.
        /// </summary>
        private GLCustomReportInfo customerReportInfo = null;

        private System.ComponentModel.IContainer components = null;

        public frmReportCashFlowStament()
        {
            reportPath = VeltaTec.reportPath;
            InitializeComponent();
        }

        /// <summary>
        /// Loading, any GL setup prompt and every preview dialog run modally inside construction,
        /// so this constructor returns only after the user has closed them.
        /// </summary>
        public frmReportCashFlowStament(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            InitializeComponent();
            initData(options);
            printTheReport(options);
        }

        /// <summary>
        /// The custom info is stored before initData so the build inside printTheReport can apply
        /// its overrides.
        /// </summary>
        public frmReportCashFlowStament(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;
            customerReportInfo = reportInfo;
            InitializeComponent();
            initData(options);
            printTheReport(options);
        }

        /// <summary>
        /// The rows of the Cash Flow Statement as of options.endDate, without showing them; the
        /// comparative report builds one statement for each of its years.
        /// </summary>
        internal static List<ReportCashFlowStamentTable> BuildStatement(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            // The form is never shown; it only holds the loaded data, and the using block disposes
            // it once the rows are built.
            using (frmReportCashFlowStament statement = new frmReportCashFlowStament())
            {
                statement.customerReportInfo = reportInfo;
                statement.initData(options);
                // initData may already have prompted for the year end; if it is still empty,
                // cashFlowStatementEntries was never loaded, so an empty list is returned instead
                // of building.
                if (statement.glSetup.businessYearEnd == string.Empty)
                    return new List<ReportCashFlowStamentTable>();
                return statement.buildDataForCashFlowStatementReport(options);
            }
        }

        private void printTheReport(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            string reportPathFile = string.Empty;

            // Options are a pipe-separated list, for example "Cover Sheet|Cash flow Statement",
            // handled in the order given; an empty string shows nothing.
            if (options.optionsChosen != string.Empty)
            {
                string[] list = options.optionsChosen.Split('|');
                foreach (string s in list)
                {
                    // The comparison is exact and case-sensitive, and the statement is skipped
                    // when no business year end is set.
                    if (s.Equals("Cash flow Statement") && glSetup.businessYearEnd != string.Empty)
                    {
                        reportPathFile = "RepCashFlowStatement";
                        reportName = "CashFlowStatement";
                        // With reportPath "C:\Reports\" this gives
                        // "C:\Reports\RepCashFlowStatement.xml", and reportName selects the layout
                        // inside that file.
                        reportFileXml = reportPath + reportPathFile + ".xml";
                        createTheReport(reportName, reportFileXml, buildDataForCashFlowStatementReport(options));
                    }
                    if (s.Equals("Cover Sheet"))
                    {
                        // Constructs the cover-sheet form with the statement's end date; the
                        // instance is not kept here.
                        frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                    }
                    if (s.Equals("Disclaimer Letter"))
                    {
                        frmReportDisclaimerLetter frmReportDisclaimerLetter = new frmReportDisclaimerLetter(options.endDate.Value);
                    }
                }
            }
        }

        /// <summary>
        /// Returns the business name and business ID on two lines, with a trailing space, or an
        /// empty string when no business info was loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + Environment.NewLine + mainBusinessInfo.businessID + " ";
            else
                return string.Empty;
        }

        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Counts whole calendar months between the two dates, ignoring days; for 07/01/2023 and
        /// 03/31/2024 it gives abs(12 * (2023 - 2024) + 7 - 3) = 8.
        /// </summary>
        private int GetMonthDifference(DateTime startDate, DateTime endDate)
        {
            int monthsApart = 12 * (startDate.Year - endDate.Year) + startDate.Month - endDate.Month;
            return Math.Abs(monthsApart);
        }

        private List<ReportCashFlowStamentTable> buildDataForCashFlowStatementReport(ReportOptions options)
        {
            string companyName = GetCompanyName();

            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();

            // Order matters: each section sets its total field, and
            // netIncreaseInCashAndCashEquivalents reads all three.
            tableEntries.AddRange(cashFlowsFromOperatingActivities(options));
            tableEntries.AddRange(cashFlowsFromInvestingActivities());
            tableEntries.AddRange(cashFlowsFromFinancingActivities());
            tableEntries.AddRange(netIncreaseInCashAndCashEquivalents());
            // Kept in a variable so its amount can be passed to cashAsOf, which adds the beginning
            // cash to the net change.
            ReportCashFlowStamentTable cashAtTheBeginningOfYear = cashAtBeginningOfYear(options);
            tableEntries.Add(cashAtTheBeginningOfYear);
            ReportCashFlowStamentTable cashAtSignatureLine1 = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "______________________" 
            };

            tableEntries.Add(cashAtSignatureLine1);
            tableEntries.Add(cashAsOf(options, cashAtTheBeginningOfYear.col2AccountAmount));

            ReportCashFlowStamentTable cashAtSignatureLine2 = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "______________________"
            };

            tableEntries.Add(cashAtSignatureLine2);

            DateTime ldtDate = setDate(options);
            string asOfDate = string.Empty;

            // With a "Jan" year end the count is the end month number, so an end date of
            // 03/31/2024 reads "As of 3 month(s)". Otherwise it is the month difference from the
            // fiscal start plus one: a July start and that end date give 8 + 1 = 9.
            if (glSetup.businessYearEnd.Equals("Jan"))
            {
                asOfDate = options.endDate.Value.Month.ToString();
            }
            else
            {
                int monthsDiff = GetMonthDifference(ldtDate, options.endDate.Value);
                asOfDate = (monthsDiff + 1).ToString();
            }

            string reportName = "Cash Flow Statement";
            string preparedBy = glSetup.preparedBy;
            string closingStatement = glSetup.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            // Overrides apply only when changedValues is set. A custom dateAndTime is never copied
            // in; an empty one just blanks the printed timestamp.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    if (customerReportInfo.dateAndTime == string.Empty)
                        dateAndTime = string.Empty;
                }
            }

            // Page-count visibility is taken from glSetup.numericSortVendors.
            bool showPageCount = glSetup.numericSortVendors;

            // Every row, including blank and underline rows, carries the same header values
            // because the report layout reads them from the bound records.
            for (int i = 0; i < tableEntries.Count; i++)
            {
                tableEntries[i].asOfDate = "As of " + asOfDate + " month(s) ended " + options.endDate.Value.ToString("MM/dd/yyyy");
                tableEntries[i].businessName = companyName;
                tableEntries[i].reportName = reportName;
                tableEntries[i].preparedBy = preparedBy;
                tableEntries[i].closingStatement = closingStatement;
                tableEntries[i].dateAndTime = dateAndTime;
                tableEntries[i].showPageCount = showPageCount;
            }

            return tableEntries;
        }

        private List<ReportCashFlowStamentTable> buildDataForCashFlowStatementCoverSheetReport(ReportOptions options)
        {
            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();
            ReportCashFlowStamentTable tableEntry = new ReportCashFlowStamentTable();
            // The address is looked up only when business info exists, and it is dereferenced only
            // inside the matching check below.
            MainAddressInfoTable address = mainBusinessInfo != null ? glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo) : null;
            if (mainBusinessInfo != null)
            {
                tableEntry.businessName = mainBusinessInfo.businessName;
                tableEntry.col1AccountAmountStr = address.address1;
                tableEntry.col2AccountAmountStr = address.city + " " + address.zip;
                tableEntry.asOfDate = options.endDate.Value.ToShortDateString();
                tableEntry.preparedBy = glSetup.preparedBy;
                tableEntry.deptStr = address.phone;

                if (tableEntry.preparedBy.Equals(""))
                    tableEntry.preparedBy = string.Empty;
                if (tableEntry.deptStr.Equals(string.Empty))
                    tableEntry.deptStr = string.Empty;
            }
            // Always returns exactly one row, which stays blank when no business info was loaded.
            tableEntries.Add(tableEntry);
            return tableEntries;
        }

        private List<ReportCashFlowStamentTable> buildDataForCashFlowStatementDisclaimerLetterReport(ReportOptions options)
        {
            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();
            ReportCashFlowStamentTable tableEntry = new ReportCashFlowStamentTable();
            MainAddressInfoTable address = mainBusinessInfo != null ? glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo) : null;

            if (mainBusinessInfo != null)
            {
                tableEntry.businessName = mainBusinessInfo.businessName;
                tableEntry.col1AccountAmountStr = address.address1;
                tableEntry.col2AccountAmountStr = address.city + ", " + address.zip;
                tableEntry.asOfDate = options.endDate.Value.ToShortDateString();
            }
            tableEntries.Add(tableEntry);
            return tableEntries;
        }

        /// <summary>
        /// Rows are: header, net income in column 2, the adjustment lines in column 1, their sum in
        /// column 2, then the operating total. For net income 5,000 and adjustments 1,200 and -300,
        /// total adjustments is 900 and the operating total is 5,900.
        /// </summary>
        private List<ReportCashFlowStamentTable> cashFlowsFromOperatingActivities(ReportOptions options)
        {
            ReportCashFlowStamentTable signAtFirstColumn = new ReportCashFlowStamentTable()
            {
                col1AccountAmountStr =  "_______________________________" 
            };

            ReportCashFlowStamentTable signAtSecondColumn = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "_______________________________"
            };

            // This single object is added at several positions; the stamping loop later writes the
            // same values to it each time.
            ReportCashFlowStamentTable emptyLine = new ReportCashFlowStamentTable();

            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();

            ReportCashFlowStamentTable header = new ReportCashFlowStamentTable()
            {
                accountName = "CASH FLOWS FROM OPERATING ACTIVITIES",
                accountType = "header"
            };

            tableEntries.Add(header);
            tableEntries.Add(emptyLine);

            ReportCashFlowStamentTable netIncome = new ReportCashFlowStamentTable()
            {
                accountName = "Net Income or (loss)",
                col2AccountAmount = setNetIncome(options),
            };

            // "#,##0.00" gives group separators and two decimals, for example -1234.5 becomes
            // "-1,234.50".
            netIncome.col2AccountAmountStr = netIncome.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(netIncome);

            ReportCashFlowStamentTable adjustmentsToReconcileNetIncomeHoLabel = new ReportCashFlowStamentTable()
            {
                accountName = "Adjustments to reconcile net income to net cash"
            };

            tableEntries.Add(adjustmentsToReconcileNetIncomeHoLabel);

            ReportCashFlowStamentTable adjustmentsToReconcileNetIncomeHoLabel2 = new ReportCashFlowStamentTable()
            {
                accountName = "provided by operating activities:"
            };

            tableEntries.Add(adjustmentsToReconcileNetIncomeHoLabel2);
            tableEntries.Add(emptyLine);

            tableEntries.AddRange(adjustementsToReconcileNetIncome());
            tableEntries.Add(signAtFirstColumn);

            ReportCashFlowStamentTable totalAdjustments = new ReportCashFlowStamentTable()
            {
                accountName = "Total Adjustments",
                col2AccountAmount = tableEntries.Sum(i => i.col1AccountAmount)
            };

            totalAdjustments.col2AccountAmountStr = totalAdjustments.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(totalAdjustments);
            tableEntries.Add(signAtSecondColumn);

            ReportCashFlowStamentTable totalOperatingActivities = new ReportCashFlowStamentTable()
            {
                accountName = "Net Cash Provided by (used in) Operating Activities",
                accountType = "total",
                col2AccountAmount = tableEntries.Sum(i => i.col2AccountAmount)
            };

            // Stored for the net-increase and closing-cash rows, which are built later.
            totalAmountOperatingActivities = totalOperatingActivities.col2AccountAmount;
            totalOperatingActivities.col2AccountAmountStr = totalOperatingActivities.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(totalOperatingActivities);
            tableEntries.Add(emptyLine);
            tableEntries.Add(emptyLine);

            return tableEntries;
        }

        private List<ReportCashFlowStamentTable> cashFlowsFromInvestingActivities()
        {
            ReportCashFlowStamentTable signAtFirstColumn = new ReportCashFlowStamentTable()
            {
                col1AccountAmountStr = "_______________________________"
            };

            ReportCashFlowStamentTable signAtSecondColumn = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "_______________________________"
            };

            ReportCashFlowStamentTable emptyLine = new ReportCashFlowStamentTable();

            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();
            ReportCashFlowStamentTable header = new ReportCashFlowStamentTable()
            {
                accountName = "CASH FLOWS FROM INVESTING ACTIVITIES",
                accountType = "header"
            };

            tableEntries.Add(header);
            tableEntries.Add(emptyLine);

            tableEntries.AddRange(setInvestmentActivities());
            tableEntries.Add(signAtFirstColumn);

            ReportCashFlowStamentTable totalInvestingActivities = new ReportCashFlowStamentTable()
            {
                accountName = "Net Cash Provided by (used in) Investing Activities",
                accountType = "total",
                col2AccountAmount = tableEntries.Sum(i => i.col1AccountAmount)
            };

            totalAmountInvestingActivities = totalInvestingActivities.col2AccountAmount;
            totalInvestingActivities.col2AccountAmountStr = totalInvestingActivities.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(totalInvestingActivities);
            tableEntries.Add(emptyLine);

            tableEntries.Add(emptyLine);
            return tableEntries;
        }

        private List<ReportCashFlowStamentTable> cashFlowsFromFinancingActivities()
        {
            ReportCashFlowStamentTable signAtFirstColumn = new ReportCashFlowStamentTable()
            {
                col1AccountAmountStr = "_______________________________"
            };

            ReportCashFlowStamentTable signAtSecondColumn = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "_______________________________"
            };

            ReportCashFlowStamentTable emptyLine = new ReportCashFlowStamentTable();

            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();
            ReportCashFlowStamentTable header = new ReportCashFlowStamentTable()
            {
                accountName = "CASH FLOWS FROM FINANCING ACTIVITIES",
                accountType = "header"
            };

            tableEntries.Add(header);
            tableEntries.Add(emptyLine);

            tableEntries.AddRange(setFinancingActivities());
            tableEntries.Add(signAtFirstColumn);

            ReportCashFlowStamentTable totalFinancingActivities = new ReportCashFlowStamentTable()
            {
                accountName = "Net Cash Provided by (used in) Financing Activities",
                accountType = "total",
                col2AccountAmount = tableEntries.Sum(i => i.col1AccountAmount)
            };

            totalAmountFinancingActivities = totalFinancingActivities.col2AccountAmount;
            totalFinancingActivities.col2AccountAmountStr = totalFinancingActivities.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(totalFinancingActivities);
            tableEntries.Add(signAtSecondColumn);
            tableEntries.Add(emptyLine);
            tableEntries.Add(emptyLine);
            return tableEntries;
        }

        private List<ReportCashFlowStamentTable> netIncreaseInCashAndCashEquivalents()
        {
            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();

            ReportCashFlowStamentTable spacesBeforeNetIncreasseInCash = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "========"
            };

            ReportCashFlowStamentTable netIncreaseInCash = new ReportCashFlowStamentTable()
            {
                accountName = "Net Increase or (Decrease) in Cash and Cash Equivalents",
                accountType = "total",
                col2AccountAmount = (totalAmountFinancingActivities + totalAmountInvestingActivities + totalAmountOperatingActivities),
            };

            netIncreaseInCash.col2AccountAmountStr = netIncreaseInCash.col2AccountAmount.ToString("#,##0.00");
            tableEntries.Add(netIncreaseInCash);

            return tableEntries;
        }

        private ReportCashFlowStamentTable cashAtBeginningOfYear(ReportOptions options)
        {
            DateTime ldtDate = setDate(options);

            ReportCashFlowStamentTable cashBeginningOfYear = new ReportCashFlowStamentTable()
            {
                accountName = "Cash at the Beginning of the Year:",
                accountType = "header",
                col2AccountAmount = setCashAtBeginningOfYear(ldtDate.Year, null),
            };

            cashBeginningOfYear.col2AccountAmountStr = cashBeginningOfYear.col2AccountAmount.ToString("#,##0.00");
            return cashBeginningOfYear;
        }

        private ReportCashFlowStamentTable cashAsOf(ReportOptions options, decimal total)
        {
            List<ReportCashFlowStamentTable> tableEntries = new List<ReportCashFlowStamentTable>();
            ReportCashFlowStamentTable emptyLine1 = new ReportCashFlowStamentTable()
            {
                col2AccountAmountStr = "---------------------"
            };

            tableEntries.Add(emptyLine1);

            ReportCashFlowStamentTable cashAsOfDate = new ReportCashFlowStamentTable()
            {
                accountName = "Cash as of " + options.endDate.Value.ToString("MM/dd/yyyy"),
                accountType = "total",
                col2AccountAmount = (totalAmountFinancingActivities + totalAmountInvestingActivities + totalAmountOperatingActivities + total),
            };

            cashAsOfDate.col2AccountAmountStr = cashAsOfDate.col2AccountAmount.ToString("#,##0.00");

            return cashAsOfDate;
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportCashFlowStamentTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, 
            List<ReportCashFlowStamentTable> reportData)
        {
            // The using block disposes the dialog, and with it the report document it shows, after
            // the modal preview closes.
            using (CoolPrintPreview.CoolPrintPreviewDialog cppDlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();
                // Finds the dialog's own preview control. If none is found, the handler below
                // attaches to a separate control that is not in the dialog.
                foreach (Control control in cppDlg.Controls)
                {
                    if (control is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)control;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;
                // Each wheel step resets the scroll to the top left, turns on scrolling only when
                // zoom is above 1, and turns pages: wheel up goes back one page, but not below
                // page 0, and wheel down goes forward one.
                cPrintPreviewControl.MouseWheel += (s, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    var zoom = cPrintPreviewControl.Zoom;

                    if (zoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;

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

                C1.C1Report.C1Report rpt = new C1.C1Report.C1Report();
                // Loads the named layout from the XML file; the list is then bound as the record
                // source, one report record per row.
                rpt.Load(reportFileXml, reportName);
                rpt.DataSource.Recordset = reportData;
                cppDlg.Document = rpt.Document;
                cppDlg.WindowState = FormWindowState.Maximized;
                cppDlg.ShowDialog();
            }
        }

        //Helper methods

        #region methods

        private List<ReportCashFlowStamentTable> adjustementsToReconcileNetIncome()
        {
            List<ReportCashFlowStamentTable> lstCashFlowStatementEntries = new List<ReportCashFlowStamentTable>();

            // Category 1 marks operating adjustments. Rows are grouped by account number, and the
            // first row of each group stands for the account and is changed in place.
            List<ReportCashFlowStamentTable> cashFlowEntries = cashFlowStatementEntries
                .FindAll(i => i.accountCashFlow == 1);
            List<ReportCashFlowStamentTable> accounts = cashFlowEntries.GroupBy(x => x.accountNumber).Select(x => x.First()).ToList();

            foreach (ReportCashFlowStamentTable account in accounts)
            {
                // decimal.Round without digits rounds to a whole number using banker's rounding,
                // so 2.5 becomes 2 and 3.5 becomes 4.
                account.col1AccountAmount = decimal.Round(cashFlowEntries.FindAll(i => i.accountNumber == account.accountNumber).Sum(i => i.creditAmount + i.debitAmount));

                // Accounts strictly between the header accounts of groups 6 and 11 keep the sign
                // of their summed debit plus credit; all others are negated. For example, a sum of
                // 300 outside that range shows as -300.
                if (account.accountNumber > gcoas[6].headerAccount && account.accountNumber < gcoas[11].headerAccount)
                    account.col1AccountAmount = account.col1AccountAmount;
                else
                    account.col1AccountAmount = account.col1AccountAmount * -1;

                account.col1AccountAmountStr = account.col1AccountAmount.ToString("#,##0.00");
                // Prefixes the account name of the shared row object, so the prefix lands on the
                // loaded entry itself.
                account.accountName = "- " + account.accountName;

                // Accounts whose rounded total is zero get no line.
                if (account.col1AccountAmount != 0)
                    lstCashFlowStatementEntries.Add(account);
            }

            return lstCashFlowStatementEntries;
        }

        private List<ReportCashFlowStamentTable> setInvestmentActivities()
        {
            List<ReportCashFlowStamentTable> lstCashFlowStatementEntries = new List<ReportCashFlowStamentTable>();

            List<ReportCashFlowStamentTable> cashFlowEntries = cashFlowStatementEntries
                .FindAll(i => i.accountCashFlow == 2);
            List<ReportCashFlowStamentTable> accounts = cashFlowEntries.GroupBy(x => x.accountNumber).Select(x => x.First()).ToList();

            foreach (ReportCashFlowStamentTable account in accounts)
            {
                // Same grouping as the operating adjustments, but every investing account
                // (category 2) is negated with no range check.
                account.col1AccountAmount = decimal.Round(cashFlowEntries.FindAll(i => i.accountNumber == account.accountNumber).Sum(i => i.creditAmount + i.debitAmount));
                account.col1AccountAmount = account.col1AccountAmount * -1;
                account.col1AccountAmountStr = account.col1AccountAmount.ToString("#,##0.00");
                account.accountName = "- " + account.accountName;

                if (account.col1AccountAmount != 0)
                    lstCashFlowStatementEntries.Add(account);
            }

            return lstCashFlowStatementEntries;
        }

        private List<ReportCashFlowStamentTable> setFinancingActivities()
        {
            List<ReportCashFlowStamentTable> lstCashFlowStatementEntries = new List<ReportCashFlowStamentTable>();

            List<ReportCashFlowStamentTable> cashFlowEntries = cashFlowStatementEntries
                .FindAll(i => i.accountCashFlow == 3);
            List<ReportCashFlowStamentTable> accounts = cashFlowEntries.GroupBy(x => x.accountNumber).Select(x => x.First()).ToList();

            foreach (ReportCashFlowStamentTable account in accounts)
            {
                // Financing accounts (category 3) follow the same rule: rounded sum of debit plus
                // credit, negated, and zero totals dropped.
                account.col1AccountAmount = decimal.Round(cashFlowEntries.FindAll(i => i.accountNumber == account.accountNumber).Sum(i => i.creditAmount + i.debitAmount));
                account.col1AccountAmount = account.col1AccountAmount * -1;
                account.col1AccountAmountStr = account.col1AccountAmount.ToString("#,##0.00");
                account.accountName = "- " + account.accountName;

                if (account.col1AccountAmount != 0)
                    lstCashFlowStatementEntries.Add(account);
            }

            return lstCashFlowStatementEntries;
        }

        private List<ChartOfAccountsTable> BeginningBalancesForCashOrEquivalentAccounts()
        {
            // Category 4 marks the cash and cash-equivalent accounts whose opening balances form
            // the beginning cash.
            return coas.FindAll(i => i.accountCashFlow == 4);
        }

        private decimal setCashAtBeginningOfYear(int year, long? dept)
        {
            decimal total = 0;

            List<ChartOfAccountsTable> coas = BeginningBalancesForCashOrEquivalentAccounts();

            foreach (ChartOfAccountsTable coa in coas)
            {
                // Each cash account contributes the sum of its master opening balances, and the
                // grand total is rounded to whole units.
                decimal balance = getOpeningBalancesFromMaster(coa.id);
                total += balance;
            }

            return decimal.Round(total);
        }

        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Months outside 1 to 12 throw ArgumentException before any date is built.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Month should be between 1 and 12", "startMonthOfFinancialYear");

            DateTime startDate = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            // For 03/15/2024 with a July start, month 3 is before 7, so the start moves back a
            // year to 07/01/2023; on or after July it stays in the date's own year.
            if (date.Month < startMonthOfFinancialYear)
            {
                startDate = startDate.AddYears(-1);
            }

            return startDate;
        }

        private DateTime setDate(ReportOptions options)
        {
            DateTime ldtDate;

            // "Jan" is handled as a start on January 1 of the end date's year. Any other value
            // must parse as an integer, or int.Parse throws FormatException.
            if (glSetup.businessYearEnd.Equals("Jan"))
            {
                ldtDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                int businessYear = int.Parse(glSetup.businessYearEnd);
                // A year end of 6 gives start month 7, and 12 gives 12 % 12 + 1 = 1.
                DateTime dt = GetStartOfFinancialYear(options.endDate.Value, businessYear % 12 + 1);   //the month after a December year end is January
                ldtDate = dt;
            }

            return ldtDate;
        }

        private void GLSetupEndOfYearEmpty()
        {
            // Shows the error, then opens the GL setup form modally so the user can enter the year
            // end before initData reloads the setup.
            System.Windows.Forms.MessageBox.Show("Please set the end of the business year in the GL setup.", "Empty Fields", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions frm = new frmGLSetupInformationAndOptions();
            frm.VisualStyle = WindowsApplication_GL.Business_Layer.VeltaTec.visualStyle;
            frm.ShowDialog();
        }

        private void initData(ReportOptions options)
        {
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            // Master rows are loaded for the end date's calendar year and supply the opening
            // balances behind the beginning-cash row.
            masterEntries = glc.populateGLMasterByYear(options.endDate.Value.Year);

            // If the year end is still empty after the prompt, the method returns early, leaving
            // cashFlowStatementEntries null; the callers check businessYearEnd again before
            // building.
            if (glSetup.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = glc.populateGLSetup();
                if (glSetup.businessYearEnd == string.Empty)
                    return;
            }

            ReportOptions optionsCashFlowStatement = new ReportOptions();
            // Entries run from the fiscal year start given by setDate to the report end date.
            optionsCashFlowStatement.startDate = setDate(options);
            optionsCashFlowStatement.endDate = options.endDate;
            optionsCashFlowStatement.startAccountNumber = gcoas[0].headerAccount;
            // The account range runs from the first group's header account to the twelfth group's
            // total account.
            optionsCashFlowStatement.endAccountNumber = gcoas[11].totalAccount;

            cashFlowStatementEntries = glc.populateCashFlowStatementEntries(optionsCashFlowStatement);
        }

        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal result = 0;
            // Adds every master row for the given chart account, and returns 0 when there are
            // none.
            result = masterEntries.FindAll((i) => { return i.idChartOfAccounts == idCoa; }).Sum(i => i.openingBalance);
            return result;
        }

        private decimal setNetIncome(ReportOptions options)
        {
            ReportOptions optionsNetIncome = new ReportOptions();
            optionsNetIncome.startDate = setDate(options);
            optionsNetIncome.endDate = options.endDate;
            // Covers the accounts from group 6's header to group 11's total over the same fiscal
            // period as the statement.
            optionsNetIncome.startAccountNumber = gcoas[6].headerAccount;
            optionsNetIncome.endAccountNumber = gcoas[11].totalAccount;

            // The rounded debit plus credit total is negated, so a summed total of -8,000.40 shows
            // as net income 8,000.
            decimal netIncome = decimal.Round(getTotalsFromNetProfitOrLoss(optionsNetIncome)) * -1;

            return netIncome;
        }

        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            decimal total = 0;
            // The controller's report data is initialized before this second entry query runs.
            glc.initDataForReports();
            List<ReportCashFlowStamentTable> laCashFlowEntries = glc.populateCashFlowStatementEntries(options);

            // A null result from the query counts as zero.
            if (laCashFlowEntries != null)
                total = laCashFlowEntries.Sum(i => i.debitAmount + i.creditAmount);

            return total;
        }

        #endregion

        #region Windows Form Designer generated code

        /// <summary>
        /// Clean up any resources being used.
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
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(487, 244);
            this.Name = "frmReportCashFlowStament";
            this.Text = "Cash Flow Statement Report";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
