/*
 * Turns chart-of-accounts rows and posted entries into flat lists of ReportPLTable rows that feed
 * the profit/loss statement, its cover sheet and its disclaimer letter. buildDataForPLReport is
 * the main path: it walks the group lists in a fixed order, expands sub-header rows with
 * SetSubHeadersGroupEntries, adds the running total rows, and then stamps the same header and
 * footer text onto every row. setDataForCurrentGroup and setNextIndex build one group's account
 * rows. The column helpers add posted amounts to master opening balances inside account-number
 * windows. The group lists are form fields that get reassigned in place, so each call to
 * buildDataForPLReport changes them.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;
using WindowsApplication_GL.Business_Layer;

using C1.Win.C1Pdf;
using C1.Win.C1Input;
using ErikEJ.SqlCe;
using System.Data.SqlServerCe;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL : Form
    {
        #region Methods/Funcs preparing data for the different reports
        /// <summary>
        /// Expands each "Sub-Header" row into a block: an indented title, the accounts in its
        /// range, a dash separator, a total row and a blank row. Any other row is copied with a
        /// deeper indent. The separator and blank rows are single shared instances added once per
        /// block, so a later change to one of them shows in every block. The summed totals are
        /// formatted; the percent columns are copied or summed only when creditFirstByDefault is
        /// set.
        /// </summary>
        private List<ReportPLTable> SetSubHeadersGroupEntries(List<ReportPLTable> accountEntries)
        {
            List<ReportPLTable> list = new List<ReportPLTable>();
            List<ReportPLTable> plTableList1 = new List<ReportPLTable>();
            ReportPLTable reportPlTable1 = null;
            ReportPLTable reportPlTable2 = new ReportPLTable();
            ReportPLTable reportPlTable3 = new ReportPLTable()
            {
                fromToAccountTotalStr = "- - - - - - - - - -",
                ytdAccountTotalStr = "- - - - - - - - - -"
            };
            for (int index = 0; index < accountEntries.Count; ++index)
            {
                if (accountEntries[index].accountType == "Sub-Header")
                {
                    // The account window runs from id + 100000 up to, but not including, id +
                    // RANGE_END − 100000. For example, id 5000 with RANGE_END 250000 takes
                    // accounts 105000 through 154999.99.
                    var rangeSubHeaderAccount = subHeaders.Find(x => (double)x.id == (double)accountEntries[index].accountNumber);
                    // The accounts are chosen by number from the whole list, not by position. The
                    // skip at the end of this branch assumes those same accounts directly follow
                    // the sub-header row.
                    plTableList1 = accountEntries.FindAll(x => (double)x.accountNumber < (double)rangeSubHeaderAccount.id + ((double)rangeSubHeaderAccount.RANGE_END - 100000.0) && (double)x.accountNumber >= (double)rangeSubHeaderAccount.id + 100000.0);
                    reportPlTable1 = new ReportPLTable();
                    reportPlTable1.accountName = "   " + rangeSubHeaderAccount.headerName;
                    list.Add(reportPlTable1);
                    list.AddRange((IEnumerable<ReportPLTable>)plTableList1);
                    list.Add(reportPlTable3);
                    ReportPLTable reportPlTable4 = new ReportPLTable();
                    reportPlTable4.accountName = "   " + rangeSubHeaderAccount.totalName;
                    reportPlTable4.fromToAccountTotalStr = formatAmount(plTableList1.Sum(e => e.fromToAccountTotal));
                    reportPlTable4.ytdAccountTotalStr = formatAmount(plTableList1.Sum(e => e.ytdAccountTotal));
                    if (glSetUp.creditFirstByDefault)
                    {
                        reportPlTable4.fromToPercentStr = formatAmount(plTableList1.Sum(e => e.fromToPercent));
                        reportPlTable4.ytdPercentStr = formatAmount(plTableList1.Sum(e => e.ytdPercent));
                    }
                    list.Add(reportPlTable4);
                    list.Add(reportPlTable2);
                    // This moves past the accounts just emitted so they are not copied again by
                    // the else branch. If 3 accounts matched, the loop resumes 4 rows after the
                    // sub-header.
                    index = index + plTableList1.Count;
                }
                else
                {
                    reportPlTable1 = new ReportPLTable();
                    reportPlTable1.accountName = "      " + accountEntries[index].accountName;
                    reportPlTable1.accountNumber = accountEntries[index].accountNumber;
                    reportPlTable1.accountType = accountEntries[index].accountType;
                    reportPlTable1.fromToAccountTotal = accountEntries[index].fromToAccountTotal;
                    reportPlTable1.fromToAccountTotalStr = accountEntries[index].fromToAccountTotalStr;
                    reportPlTable1.ytdAccountTotal = accountEntries[index].ytdAccountTotal;
                    reportPlTable1.ytdAccountTotalStr = accountEntries[index].ytdAccountTotalStr;
                    if (glSetUp.creditFirstByDefault)
                    {
                        reportPlTable1.fromToPercent = accountEntries[index].fromToPercent;
                        reportPlTable1.fromToPercentStr = accountEntries[index].fromToPercentStr;
                        reportPlTable1.ytdPercent = accountEntries[index].ytdPercent;
                        reportPlTable1.ytdPercentStr = accountEntries[index].ytdPercentStr;
                    }
                    list.Add(reportPlTable1);
                }
            }
            return list;
        }

        /// <summary>
        /// The order of groups in the output is fixed: group lists 6 through 11, each followed by
        /// its subtotal rows. Net income and the underline row always close the list. The same
        /// empty reportPlTable1 instance is reused as every blank spacer row.
        /// </summary>
        private List<ReportPLTable> buildDataForPLReport(ReportOptions options)
        {
            ReportPLTable reportPlTable1 = new ReportPLTable();
            List<ReportPLTable> plTableList = new List<ReportPLTable>();
            // The column totals are computed before any group is expanded. Percentage totals are
            // computed only when creditFirstByDefault is set, which matches the percent columns
            // that SetSubHeadersGroupEntries fills.
            calculateColumnTotals(options);
            if (glSetUp.creditFirstByDefault)
                calculateColumnPercentageTotals();
            if (salesOrIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> orIncomeSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)6);
                if (orIncomeSubHeaders.Count > 0)
                {
                    // IncludeSubHeaderEntries runs first so that SetSubHeadersGroupEntries has
                    // "Sub-Header" rows to expand. The field is overwritten with the expanded
                    // list.
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, orIncomeSubHeaders);
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(salesOrIncome, 6));
            }
            if (costOfSales.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> costOfSalesSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)7);
                if (costOfSalesSubHeaders.Count > 0)
                {
                    costOfSales = IncludeSubHeaderEntries(costOfSales, costOfSalesSubHeaders);
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(costOfSales, 7));
                // Gross profit is emitted only when cost of sales has rows. An empty cost-of-sales
                // group therefore means no gross profit line.
                plTableList.Add(setGrossProfitTotals());
                plTableList.Add(reportPlTable1);
            }
            if (operatingExpense.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> expenseSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)8);
                if (expenseSubHeaders.Count > 0)
                {
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, expenseSubHeaders);
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(operatingExpense, 8));
                // The net operating income line appears only when there are expense rows and at
                // least one later group will follow it.
                if (otherIncome.Count > 0 || otherExpenses.Count > 0 || provisionForTax.Count > 0)
                {
                    plTableList.Add(setNetOperatingIncomeTotals());
                    plTableList.Add(reportPlTable1);
                }
            }
            if (otherIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> otherIncomeSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)9);
                if (otherIncomeSubHeaders.Count > 0)
                {
                    otherIncome = IncludeSubHeaderEntries(otherIncome, otherIncomeSubHeaders);
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(otherIncome, 9));
            }
            if (otherExpenses.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> otherExSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)10);
                if (otherExSubHeaders.Count > 0)
                {
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, otherExSubHeaders);
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(otherExpenses, 10));
            }
            if (provisionForTax.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> taxProvSubHeaders = subHeaders.FindAll(x => x.SUB_GROUP_NUMBER == (byte)11);
                if (taxProvSubHeaders.Count > 0)
                {
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, taxProvSubHeaders);
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }
                plTableList.AddRange((IEnumerable<ReportPLTable>)setCurrentGroup(provisionForTax, 11));
            }
            plTableList.Add(setNetOrIncomeLossTotals());
            MainDepartmentsTable mainDepartmentsTable = (MainDepartmentsTable)null;
            // Both 0 and −1 mean no department was chosen, and the department text then stays
            // empty.
            if (options.idDept != 0L && options.idDept != -1L)
                mainDepartmentsTable = depts.Find(x => x.id == options.idDept);
            string reportSelectionDeptStr = string.Empty;
            if (mainDepartmentsTable != null)
                reportSelectionDeptStr = mainDepartmentsTable.departmentName + " - " + mainDepartmentsTable.departmentID + " Active Only";
            // Both dates are read through .Value, so a null start or end date throws
            // InvalidOperationException here.
            string fromToReportSelectionDateStr = "From: " + options.startDate.Value.ToShortDateString() + " To: " + options.endDate.Value.ToShortDateString();
            string ytdReportSelectionDateStr = "YTD: " + options.endDate.Value.ToShortDateString();
            ReportPLTable reportPlTable2 = new ReportPLTable();
            reportPlTable2.fromToAccountTotalStr = "_____________";
            reportPlTable2.ytdAccountTotalStr = "_____________";
            plTableList.Add(new ReportPLTable());
            plTableList.Add(reportPlTable2);
            string str1 = "Profit/Loss Statement";
            string preparedByString = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTimeString = DateTime.Now.ToShortDateString() + " @ " + DateTime.Now.ToLongTimeString();
            // When customer report info is present with changedValues set, its title, preparer,
            // closing text and timestamp replace the setup defaults as one set.
            if (customerReportInfo != null && customerReportInfo.changedValues)
            {
                str1 = customerReportInfo.reportName;
                preparedByString = customerReportInfo.preparedBy;
                closingStatement = customerReportInfo.closingStatement;
                dateAndTimeString = customerReportInfo.dateAndTime;
            }
            bool numericSortVendors = glSetUp.numericSortVendors;
            string str2 = GetCompanyName();
            // Every row, spacers and totals included, carries the same header and footer values,
            // so the report can read them from any row.
            for (int index = 0; index < plTableList.Count; ++index)
            {
                plTableList[index].reportName = str1;
                plTableList[index].deptStr = reportSelectionDeptStr;
                plTableList[index].fromToDate = fromToReportSelectionDateStr;
                plTableList[index].ytdDate = ytdReportSelectionDateStr;
                plTableList[index].businessName = str2;
                plTableList[index].preparedBy = preparedByString;
                plTableList[index].closingStatement = closingStatement;
                plTableList[index].dateAndTime = dateAndTimeString;
                // The page-count flag is taken from glSetUp.numericSortVendors.
                plTableList[index].showPageCount = numericSortVendors;
            }
            return plTableList;
        }

        /// <summary>
        /// Always returns one row. When mainBusinessInfo is null that row is blank. The address
        /// lines are placed in the two amount-string columns for the cover layout.
        /// </summary>
        private List<ReportPLTable> buildDataForPLCoverSheetReport(ReportOptions options)
        {
            List<ReportPLTable> plTableList = new List<ReportPLTable>();
            ReportPLTable reportPlTable = new ReportPLTable();
            if (mainBusinessInfo != null)
            {
                MainAddressInfoTable mainAddressInfoTable = glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo);
                reportPlTable.businessName = mainBusinessInfo.businessName;
                reportPlTable.fromToAccountTotalStr = mainAddressInfoTable.address1;
                reportPlTable.ytdAccountTotalStr = mainAddressInfoTable.city + ", " + mainAddressInfoTable.zip;
                reportPlTable.ytdDate = "As of: " + options.endDate.Value.ToShortDateString();
                // When both preparedBy and the phone are empty, the joined text is just " - ", and
                // the next line clears it.
                reportPlTable.preparedBy = glSetUp.preparedBy + " - " + mainAddressInfoTable.phone;
                if (reportPlTable.preparedBy.Equals(" - "))
                    reportPlTable.preparedBy = string.Empty;
            }
            plTableList.Add(reportPlTable);
            return plTableList;
        }

        /// <summary>
        /// Builds a single row for the letter, using a fresh lookup of the business info rather
        /// than the cached mainBusinessInfo field.
        /// </summary>
        private List<ReportPLTable> buildDataForPLDisclaimerLetterReport(ReportOptions options)
        {
            string[] strArray = new string[13]
            {
        "1. Statement is inaccurate. Should be bank statement and balance _______.  Reconciliation is incorrect. (see adjustments)",
        "2. Transactions     Necessary adjustments    Out of balance by _____ due to the following: (check all that apply)",
        "a. Incomplete information ______ outstanding checks ______ deposits in transit and ______ other reconciling items",
        "b. Used other books of account not provided (specify)______ used bank statement not provided to cross check special entities of cash affecting some of my members",
        "c. Certain individual transaction include amounts that can not be trade to account on the Statement of Operations. (see explanation)",
        "d. Necessary individual transactions to correct the entries in the accounting records not provided. (see explanation)",
        "e. Unable to reconcile for the following reason _______________",
        "3. Asset balances cannot be confirmed due to insufficient supporting documentation.",
        "4. Liability balances cannot be confirmed due to insufficient supporting documentation.",
        "5. Income and expenses cannot be traced to the Statement of Operations due to insufficient supporting documentation.",
        "6. Trial balance is not out of balance by _____________",
        "7. Need proof of ____________ amount taken when _____ are made income statement. I have to read the expense",
        "8. The _______ amount ____________ reported on the income statement is based on a _______ which you decided and determined."
            };
            List<ReportPLTable> plTableList = new List<ReportPLTable>();
            ReportPLTable reportPlTable = new ReportPLTable();
            MainBusinessInfoTable mainBusinessInfoTable = glc.populateMainBusinessInfo();
            if (mainBusinessInfoTable != null)
            {
                MainAddressInfoTable mainAddressInfoTable = glc.populateMainAddresInfo(mainBusinessInfoTable.idAddressInfo);
                reportPlTable.businessName = mainBusinessInfoTable.businessName;
                reportPlTable.fromToAccountTotalStr = mainAddressInfoTable.address1;
                reportPlTable.ytdAccountTotalStr = mainAddressInfoTable.city + ", " + mainAddressInfoTable.zip;
                reportPlTable.fromToDate = options.endDate.Value.ToShortDateString();
            }
            reportPlTable.ytdDate = DateTime.Now.ToString("yyyy-MM-dd hh:mm:ss");
            // The month of the end date picks the paragraph: January (1) selects strArray[1] and
            // December (12) selects strArray[12].
            reportPlTable.ytdPercentStr = strArray[options.endDate.Value.Month];
            plTableList.Add(reportPlTable);
            return plTableList;
        }
        #endregion

        #region string/decimal methods, etc
        private string getCompanyName()
        {
            return mainBusinessInfo != null ? mainBusinessInfo.businessName + " - " + mainBusinessInfo.businessID + "      8" : string.Empty;
        }

        /// <summary>
        /// This is the variant that buildDataForPLReport stamps onto rows; it returns the bare
        /// business name, or an empty string when none is loaded.
        /// </summary>
        private string GetCompanyName()
        {
            return mainBusinessInfo != null ? mainBusinessInfo.businessName : string.Empty;
        }

        /// <summary>
        /// Adds the posted amounts inside the consolidation window to the opening balances of the
        /// master accounts in that same window. The options parameter does not enter the
        /// calculation.
        /// </summary>
        private decimal fromToColumnConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> currentGroupAccounts, List<ReportPLTable> fromToColumnEntries, ReportOptions options)
        {
            decimal num = consolidateGLEntries(coa, fromToColumnEntries);
            num += consolidateMasterEntries(coa, currentGroupAccounts);
            if (glSetUp.truncateCentsOnBalanceSheet)
                num = Math.Round(num, 0);
            return num;
        }

        private decimal ytdColumnConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> currentGroupAccounts, List<ReportPLTable> ytdColumnEntries, ReportOptions options)
        {
            decimal num = consolidateGLEntries(coa, ytdColumnEntries);
            num += consolidateMasterEntries(coa, currentGroupAccounts);
            if (glSetUp.truncateCentsOnBalanceSheet)
                num = Math.Round(num, 0);
            return num;
        }

        private decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportPLTable> accountEntries)
        {
            // The window matches SetSubHeadersGroupEntries but uses accountConsolidateThru in
            // place of RANGE_END. For example, id 2000 with a thru value of 300000 gives [102000,
            // 202000).
            List<ReportPLTable> list = accountEntries.FindAll(x => (double)x.accountNumber < (double)coa.id + ((double)coa.accountConsolidateThru - 100000.0) && (double)x.accountNumber >= (double)coa.id + 100000.0);
            return list.Sum<ReportPLTable>(e => e.amount);
        }

        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts)
        {
            decimal num;
            num = 0.0M;
            // Opening balances are summed for every master account in the window, one
            // getOpeningBalancesFromMaster call per account.
            List<ChartOfAccountsTable> accounts1 = accounts.FindAll(x => (double)x.accountNumber < (double)coa.id + ((double)coa.accountConsolidateThru - 100000.0) && (double)x.accountNumber >= (double)coa.id + 100000.0);
            foreach (ChartOfAccountsTable coa1 in accounts1)
                num += getOpeningBalancesFromMaster(coa1.id);
            return num;
        }

        private decimal glEntries(ChartOfAccountsTable coa, List<ReportPLTable> currentEntries)
        {
            // This is the same window and sum as consolidateGLEntries, used by the unconsolidated
            // columns.
            List<ReportPLTable> list = currentEntries.FindAll(x => (double)x.accountNumber < (double)coa.id + ((double)coa.accountConsolidateThru - 100000.0) && (double)x.accountNumber >= (double)coa.id + 100000.0);
            return list.Sum<ReportPLTable>(e => e.amount);
        }

        private decimal fromToColumn(ChartOfAccountsTable coa, List<ReportPLTable> fromToColumnEntries)
        {
            decimal num = glEntries(coa, fromToColumnEntries);
            // Accounts of type 9 get only their posted entries; every other type also gets its
            // opening balance from the master record.
            if (coa.accountType != (byte)9)
                num += getOpeningBalancesFromMaster(coa.id);
            if (glSetUp.truncateCentsOnBalanceSheet)
                num = Math.Round(num, 0);
            return num;
        }

        private decimal ytdColumn(ChartOfAccountsTable coa, List<ReportPLTable> ytdColumnEntries)
        {
            decimal num = glEntries(coa, ytdColumnEntries);
            if (coa.accountType != (byte)9)
                num += getOpeningBalancesFromMaster(coa.id);
            if (glSetUp.truncateCentsOnBalanceSheet)
                num = Math.Round(num, 0);
            return num;
        }

        /// <summary>
        /// Returns the share as a percentage to one decimal place. It returns 0 when the whole is 0
        /// instead of dividing. For example, 1 of 3 gives 33.3 and 250 of 1000 gives 25.0.
        /// </summary>
        private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            return wholeAmount == 0.0M ? 0.0M : Math.Round(accountAmount / wholeAmount * 100.0M, 1);
        }
        #endregion

        #region Index/number methods
        private List<float> GetPageBreakAcctNumbers()
        {
            // The setting is a comma-separated list of account numbers. Each piece is trimmed and
            // then parsed with the current culture, so an empty piece, such as one left by
            // "4000,,5000" or a trailing comma, makes float.Parse throw.
            List<string> list = ((IEnumerable<string>)glSetUp.pageBreakAfterAccounts.Split(',')).ToList<string>();
            List<float> pageBreakAcctNumbers = new List<float>();
            foreach (string str in list)
            {
                float result = float.Parse(str.TrimStart().TrimEnd());
                pageBreakAcctNumbers.Add(result);
            }
            return pageBreakAcctNumbers;
        }

        /// <summary>
        /// The sign argument does two jobs: it selects accounts by accountType and it multiplies
        /// every total. Rows whose period and YTD totals are both zero are left out.
        /// </summary>
        private List<ReportPLTable> setDataForCurrentGroup(ReportOptions options, int sign)
        {
            List<ReportPLTable> plTableList = new List<ReportPLTable>();
            ReportPLTable reportPlTable1 = (ReportPLTable)null;
            List<ChartOfAccountsTable> accounts = coas.FindAll(x => x.accountType == (byte)sign && x.id == (byte)0);
            for (int index = 0; index < ((IEnumerable<ChartOfAccountsTable>)accounts).Count<ChartOfAccountsTable>(); ++index)
            {
                reportPlTable1 = new ReportPLTable();
                reportPlTable1.accountNumber = accounts[index].accountNumber;
                // A page break is flagged only when the setting is non-empty and the number
                // appears in the pageBreakAcctNumbers field, so that field must already be filled
                // from GetPageBreakAcctNumbers.
                if (glSetUp.pageBreakAfterAccounts != string.Empty && pageBreakAcctNumbers.Contains(reportPlTable1.accountNumber))
                    reportPlTable1.pageOptions = "PageBreakAfter";
                // With account numbers shown, the number gets its own indented column and the name
                // is not indented; otherwise only the name is indented.
                if (includeAccountNumbers)
                {
                    reportPlTable1.accountNumberString = "        " + reportPlTable1.accountNumber.ToString();
                    reportPlTable1.accountName = accounts[index].accountName;
                }
                else
                    reportPlTable1.accountName = "    " + accounts[index].accountName;
                if ((double)accounts[index].accountConsolidateThru != 0.0)
                {
                    reportPlTable1.fromToAccountTotal = (decimal)sign * fromToColumnConsolidated(accounts[index], accounts, acctEntriesFromTo, options);
                    reportPlTable1.ytdAccountTotal = (decimal)sign * ytdColumnConsolidated(accounts[index], accounts, acctEntriesYTDAsOf, options);
                    // The accounts folded into this row are skipped. setNextIndex returns the
                    // index just before the next row to process, and the loop's ++index then steps
                    // onto it.
                    index = setNextIndex(accounts, accounts[index].accountConsolidateThru);
                }
                else
                {
                    reportPlTable1.fromToAccountTotal = (decimal)sign * fromToColumn(accounts[index], acctEntriesFromTo);
                    reportPlTable1.ytdAccountTotal = (decimal)sign * ytdColumn(accounts[index], acctEntriesYTDAsOf);
                }
                reportPlTable1.fromToAccountTotalStr = formatAmount(reportPlTable1.fromToAccountTotal);
                reportPlTable1.ytdAccountTotalStr = formatAmount(reportPlTable1.ytdAccountTotal);
                if (reportPlTable1.fromToAccountTotal != 0.0M || reportPlTable1.ytdAccountTotal != 0.0M)
                    plTableList.Add(reportPlTable1);
            }
            return plTableList;
        }

        /// <summary>
        /// Finds where the loop should continue after a consolidated account. An exact match on the
        /// thru number returns that account's index, so the loop resumes after it. Otherwise the
        /// first account numbered at or above the thru value is found and its index minus one is
        /// returned, so the loop lands on it. When there is no such account, Count is returned and
        /// the loop ends.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            float accountNumber = 0.0f;
            var index = (accounts.FindIndex(x => x.accountNumber == accountConsolidateThru));
            if (index == -1)
            {
                // This relies on the list being in ascending account order. For example, with
                // 4000, 4100, 4300 and a thru value of 4200, the first match is 4300 at index 2,
                // so the method returns 1.
                foreach (ChartOfAccountsTable account in accounts)
                {
                    if ((double)accountConsolidateThru <= (double)account.accountNumber)
                    {
                        accountNumber = account.accountNumber;
                        break;
                    }
                }
                // When no account reached the thru value, accountNumber is still 0, so this lookup
                // normally fails and the method returns Count.
                index = accounts.FindIndex(x => x.accountNumber == accountNumber);
                if (index == -1)
                    return ((IEnumerable<ChartOfAccountsTable>)accounts).Count<ChartOfAccountsTable>();
                else
                    return index - 1;
            }
            else
                return index;
        }
        #endregion
    }
}
