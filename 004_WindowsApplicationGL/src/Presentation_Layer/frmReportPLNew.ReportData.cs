/*
 * Builds the row lists behind the profit-and-loss report, its cover sheet and its disclaimer
 * letter, and holds the per-account amount helpers used to fill those rows. buildDataForPLReport
 * computes column totals first. It then takes each non-empty section list field in a fixed order:
 * sales or income, cost of sales, operating expense, other income, other expenses, provision for
 * tax. For each, it splices in the sub headers from subHeaders whose header account lies in that
 * section's range, regroups the rows with SetSubHeadersGroupEntries and appends the output of
 * setCurrentGroup, adding subtotal rows between sections. Every finished row is then stamped with
 * the same title, department, date and footer text. The cover sheet and disclaimer builders each
 * return a single-row list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;


using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;
using C1.C1Pdf;
using C1.C1Preview;
using WindowsApplication_GL.Properties;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew : Form
    {
        /// <summary>
        /// Expects rows from IncludeSubHeaderEntries, where each "Sub Heading" row is followed by
        /// the accounts of its group. Each group is emitted as a blank row, a header row, the
        /// group's own row objects unchanged, a "Total" caption row, a total row and another blank
        /// row. Every other row is copied into a new object with its name indented ten spaces.
        /// </summary>
        private List<ReportPLTable> SetSubHeadersGroupEntries(List<ReportPLTable> accountEntries)
        {
            List<ReportPLTable> entries = new List<ReportPLTable>();
            List<ReportPLTable> sortedSubAccounts = new List<ReportPLTable>();
            ReportPLTable headerEntry = null;
            // A single empty instance serves as every blank line, so the same object appears in
            // the output many times.
            ReportPLTable skipLineEntry = new ReportPLTable();
            // Also shared by every group: a caption row with "Total" in the period column and
            // nothing in the year-to-date column.
            ReportPLTable headerTotalYtdEntry = new ReportPLTable() { fromToAccountTotalStr = "Total", ytdAccountTotalStr = "", };

            for (int i = 0; i < accountEntries.Count; i++)
            {
                if (accountEntries[i].accountType == "Sub Heading")
                {
                    // The sub heading's name must match a subHeaders entry; the header and total
                    // account numbers come from that entry.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(x => x.headerName == accountEntries[i].accountName);
                    // Inclusive number range searched over the whole input list, not only the rows
                    // after i, so the group holds every row numbered within the range.
                    sortedSubAccounts = accountEntries.FindAll(x => x.accountNumber >= rangeSubHeaderAccount.headerAccount && x.accountNumber <= rangeSubHeaderAccount.totalAccount);

                    // Make headerEntry
                    headerEntry = new ReportPLTable();
                    // With account numbers shown, the number goes in the number column indented
                    // four spaces; without them, the name itself is indented seven spaces and the
                    // type gets the " Only" suffix.
                    if (includeAccountNumbers == true)
                    {
                        headerEntry.accountNumberString = "    " + rangeSubHeaderAccount.headerAccount.ToString();
                        headerEntry.accountName = rangeSubHeaderAccount.headerName;
                        headerEntry.accountType = "Sub Group Header";
                    }
                    else
                    {
                        headerEntry.accountName = "       " + rangeSubHeaderAccount.headerName;
                        headerEntry.accountType = "Sub Group Header Only";
                    }

                    entries.Add(skipLineEntry);
                    entries.Add(headerEntry);
                    entries.AddRange(sortedSubAccounts);
                    entries.Add(headerTotalYtdEntry);

                    // Make totalEntry
                    ReportPLTable totalEntry = new ReportPLTable();
                    if (includeAccountNumbers == true)
                    {
                        totalEntry.accountNumberString = "    " + rangeSubHeaderAccount.totalAccount.ToString();
                        totalEntry.accountName = rangeSubHeaderAccount.totalName;
                        totalEntry.accountType = "Sub Group Total";
                    }
                    else
                    {
                        totalEntry.accountName = "       " + rangeSubHeaderAccount.totalName;
                        totalEntry.accountType = "Sub Group Total Only";
                    }

                    // Group totals are summed from the raw decimal totals of the group's rows, not
                    // from their formatted strings.
                    totalEntry.fromToAccountTotalStr = formatAmount(sortedSubAccounts.Sum(x => x.fromToAccountTotal));
                    totalEntry.ytdAccountTotalStr = formatAmount(sortedSubAccounts.Sum(x => x.ytdAccountTotal));

                    // Percentage columns are only filled when credit-first is set, the same
                    // condition under which buildDataForPLReport computes percentage totals.
                    if (glSetUp.creditFirstByDefault == true)
                    {
                        // The group percentage is the sum of its rows' percentages, for example
                        // 12.5 and 7.5 give 20.0.
                        totalEntry.fromToPercentStr = formatAmount(sortedSubAccounts.Sum(x => x.fromToPercent));
                        totalEntry.ytdPercentStr = formatAmount(sortedSubAccounts.Sum(x => x.ytdPercent));
                    }

                    entries.Add(totalEntry);
                    entries.Add(skipLineEntry);

                    // Move the index to skip to the next group.
                    i = i + sortedSubAccounts.Count;
                }
                else
                {
                    // Non-group rows are rebuilt rather than reused, so the indented name never
                    // alters the caller's original row.
                    headerEntry = new ReportPLTable();

                    headerEntry.accountName = "          " + accountEntries[i].accountName;
                    headerEntry.accountNumber = accountEntries[i].accountNumber;
                    headerEntry.accountNumberString = accountEntries[i].accountNumber.ToString();
                    headerEntry.accountType = accountEntries[i].accountType;
                    headerEntry.fromToAccountTotal = accountEntries[i].fromToAccountTotal;
                    headerEntry.fromToAccountTotalStr = accountEntries[i].fromToAccountTotalStr;
                    headerEntry.ytdAccountTotal = accountEntries[i].ytdAccountTotal;
                    headerEntry.ytdAccountTotalStr = accountEntries[i].ytdAccountTotalStr;

                    if (glSetUp.creditFirstByDefault == true)
                    {
                        headerEntry.fromToPercent = accountEntries[i].fromToPercent;
                        headerEntry.fromToPercentStr = accountEntries[i].fromToPercentStr;
                        headerEntry.ytdPercent = accountEntries[i].ytdPercent;
                        headerEntry.ytdPercentStr = accountEntries[i].ytdPercentStr;
                    }

                    entries.Add(headerEntry);
                }
            }

            return entries;
        }


        /// <summary>
        /// Assembles the full report list. Each section is added only when its list has rows, and
        /// the section field itself is replaced by the regrouped list.
        /// </summary>
        private List<ReportPLTable> buildDataForPLReport(ReportOptions options)
        {
            ReportPLTable skipLineEntry = new ReportPLTable();
            List<ReportPLTable> entries = new List<ReportPLTable>();

            // Totals, and percentage totals under credit-first, are computed before any section
            // list is read or regrouped below.
            calculateColumnTotals(options);

            if (glSetUp.creditFirstByDefault == true)
                calculateColumnPercentageTotals();



            if (salesOrIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                // Each section keeps only sub headers whose header account lies strictly between
                // its two bounds; setCurrentGroup is then given a section code from 6 for sales up
                // to 11 for tax.
                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 40000010 && x.headerAccount < 50000000);
                if (currentGroupAccounts.Count > 0)
                {
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, currentGroupAccounts);
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }

                entries.AddRange(setCurrentGroup(salesOrIncome, 6));
            }


            if (costOfSales.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 50000009 && x.headerAccount < 60000000);
                if (currentGroupAccounts.Count > 0)
                {
                    costOfSales = IncludeSubHeaderEntries(costOfSales, currentGroupAccounts);
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }

                entries.AddRange(setCurrentGroup(costOfSales, 7));
                // Gross profit and its trailing blank row only appear when cost of sales has rows.
                entries.Add(setGrossProfitTotals());
                entries.Add(skipLineEntry);
            }


            
            if (operatingExpense.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 60000009 && x.headerAccount < 70000000);
                if (currentGroupAccounts.Count > 0)
                {
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, currentGroupAccounts);
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }

                entries.AddRange(setCurrentGroup(operatingExpense, 8));

                // The net operating income row is added only when at least one of the three later
                // sections has rows, so a report ending at operating expense goes straight to the
                // net income or loss row.
                if (otherIncome.Count > 0 ||
                    otherExpenses.Count > 0 ||
                    provisionForTax.Count > 0)
                {
                    entries.Add(setNetOperatingIncomeTotals());
                    entries.Add(skipLineEntry);
                }
            }



            if (otherIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 70000009 && x.headerAccount < 80000000);
                if (currentGroupAccounts.Count > 0)
                {
                    otherIncome = IncludeSubHeaderEntries(otherIncome, currentGroupAccounts);
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }

                entries.AddRange(setCurrentGroup(otherIncome, 9));
            }



            if (otherExpenses.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 80000009 && x.headerAccount < 90000000);
                if (currentGroupAccounts.Count > 0)
                {
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, currentGroupAccounts);
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }

                entries.AddRange(setCurrentGroup(otherExpenses, 10));
            }



            if (provisionForTax.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> currentGroupAccounts;

                currentGroupAccounts = subHeaders.FindAll(x => x.headerAccount > 90000009 && x.headerAccount < 100000000);
                if (currentGroupAccounts.Count > 0)
                {
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, currentGroupAccounts);
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }

                entries.AddRange(setCurrentGroup(provisionForTax, 11));
            }


            // The net income or loss row is added whether or not any section had rows.
            entries.Add(setNetOrIncomeLossTotals());


            string deptStr = string.Empty;
            MainDepartmentsTable dept = null;
            // A department id of 0 leaves the label empty, -1 and -2 give fixed labels, and any
            // other id is looked up; an id with no match also leaves it empty.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptStr = "**Consolidated**";

                else if (options.idDept == -2)
                {
                    deptStr = "**Individual Department**";
                }
                else
                {
                    dept = depts.Find(x => x.id == options.idDept);
                    if (dept != null)
                        deptStr = dept.departmentName + "   **Department " + dept.departmentID + "**";
                }
            }


            // set a few dates for the report.
            string fromToDate = "Period For: " + options.startDate.Value.ToShortDateString() + " To: " + options.endDate.Value.ToShortDateString();
            string ytdDate = "Year To Date As Of: " + options.endDate.Value.ToShortDateString();


            // add an entry to keep the columns, percent and dollar, apart.
            ReportPLTable entrySpace = new ReportPLTable();
            entrySpace.fromToAccountTotalStr = "Period Ended";
            entrySpace.ytdAccountTotalStr = "Year To Date";

            // A blank row and a caption row naming the two amount columns close the list.
            entries.Add(new ReportPLTable());
            entries.Add(entrySpace);


            string reportName = "Profit and Loss Statement";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + "   " + DateTime.Now.ToLongTimeString();


            // get customized content if any has been set.
            if (customerReportInfo != null)
            {
                // Custom title, preparer and closing text replace the setup values only when
                // changedValues is set. The timestamp is cleared only when the custom date and
                // time is exactly empty; otherwise the current date and time are kept.
                if (customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;

                    if (customerReportInfo.dateAndTime == string.Empty)
                        dateAndTime = string.Empty;
                }
            }


            bool showPageCount = glSetUp.numericSortVendors; // uses this odd one, because it can not be changed by report writer.
            string businessName = GetCompanyName();


            // Every row gets the same header and footer fields, including the shared blank-row
            // instances, which are simply written again with identical values.
            for (int x = 0; x < entries.Count; x++)
            {
                entries[x].reportName = reportName;
                entries[x].deptStr = deptStr;
                entries[x].fromToDate = fromToDate;
                entries[x].ytdDate = ytdDate;
                entries[x].businessName = businessName;
                entries[x].preparedBy = preparedBy;
                entries[x].closingStatement = closingStatement;
                entries[x].dateAndTime = dateAndTime;
                entries[x].showPageCount = showPageCount;
            }


            return entries;
        }


        /// <summary>
        /// Returns one row whose amount-string fields carry the street line and the city-and-zip
        /// line. When mainBusinessInfo is null, the row stays empty.
        /// </summary>
        private List<ReportPLTable> buildDataForPLCoverSheetReport(ReportOptions options)
        {
            List<ReportPLTable> entries = new List<ReportPLTable>();
            ReportPLTable entry = new ReportPLTable();
            
            // When mainBusinessInfo exists, the address lookup must return an address, because its
            // fields are read below without a null check.
            MainAddressInfoTable businessAddressInfo = mainBusinessInfo != null ? glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo) : null;


            if (mainBusinessInfo != null)
            {
                entry.businessName = mainBusinessInfo.businessName;
                entry.fromToAccountTotalStr = businessAddressInfo.address1;
                entry.ytdAccountTotalStr = businessAddressInfo.city + ", " + businessAddressInfo.zip;
                entry.ytdDate = "Year Ending: " + options.endDate.Value.ToShortDateString();
                entry.preparedBy = glSetUp.preparedBy + "  " + businessAddressInfo.phone;

                // The concatenation equals two spaces only when both the preparer and the phone
                // are empty or null, since null joins as an empty string.
                if (entry.preparedBy.Equals("  ") == true)
                    entry.preparedBy = string.Empty; // blank it all out; since we have nothing there.
            }


            entries.Add(entry);
            return entries;
        }


        /// <summary>
        /// Returns one row for the letter. Business info is loaded fresh through glc rather than
        /// read from mainBusinessInfo, and the address fields are set only when that load returns a
        /// value.
        /// </summary>
        private List<ReportPLTable> buildDataForPLDisclaimerLetterReport(ReportOptions options)
        {
            string[] disclaimerStatementForMonth = new string[] {
                // must have a blank statement at the 0 index, (no month is 0), so that the 1 index is January.
                "",
                "January",
                "February",
                "March",
                "April",
                "May",
                "June",
                "July",
                "August",
                "September",
                "October",
                "November",
                "December"
            };


            List<ReportPLTable> entries = new List<ReportPLTable>();
            ReportPLTable addressEntry = new ReportPLTable();

            MainBusinessInfoTable buisnessInfo = glc.populateMainBusinessInfo();
            if (buisnessInfo != null)
            {
                MainAddressInfoTable businessAddressInfo = glc.populateMainAddresInfo(buisnessInfo.idAddressInfo);

                addressEntry.businessName = buisnessInfo.businessName;
                addressEntry.fromToAccountTotalStr = businessAddressInfo.address1;
                addressEntry.ytdAccountTotalStr = businessAddressInfo.city + ", " + businessAddressInfo.zip;
                addressEntry.fromToDate = options.endDate.Value.ToShortDateString();
            }


            // Today's date is written as day, full month name and four-digit year separated by
            // spaces, and the month name follows the current culture.
            addressEntry.ytdDate = DateTime.Now.ToString("dd' 'MMMM' 'yyyy");
            // Month runs 1 to 12, so it indexes straight into the table, whose index 0 is never
            // used.
            addressEntry.ytdPercentStr = disclaimerStatementForMonth[options.endDate.Value.Month]; // each month has a seperate issue with how it is written.

            entries.Add(addressEntry);


            return entries;
        }



        /// <summary>
        /// Returns the business name followed by two spaces and the business id, or empty when no
        /// business info is loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "  " + mainBusinessInfo.businessID + "";
            else
                return string.Empty;
        }


        /// <summary>
        /// Returns the name alone; this is the form stamped on each report row by
        /// buildDataForPLReport.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else return string.Empty;
        }



        /// <summary>
        /// Adds ledger rows across the account's consolidation range to the opening balances of
        /// every chart entry in that range. With truncation on, the amount is rounded to whole
        /// units using banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private decimal fromToColumnConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> currentGroupAccounts, List<ReportPLTable> fromToColumnEntries, ReportOptions options)
        {
            decimal amount = consolidateGLEntries(coa, fromToColumnEntries);
            amount += consolidateMasterEntries(coa, currentGroupAccounts);
            if (glSetUp.truncateCentsOnBalanceSheet == true)
                amount = Math.Round(amount, 0);

            return amount;
        }



        /// <summary>
        /// Same calculation as the period column; only the list of ledger rows passed in differs.
        /// </summary>
        private decimal ytdColumnConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> currentGroupAccounts, List<ReportPLTable> ytdColumnEntries, ReportOptions options)
        {
            decimal amount = consolidateGLEntries(coa, ytdColumnEntries);
            amount += consolidateMasterEntries(coa, currentGroupAccounts);
            if (glSetUp.truncateCentsOnBalanceSheet == true)
                amount = Math.Round(amount, 0);

            return amount;
        }



        private decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportPLTable> accountEntries)
        {
            // Matches the row's accountNumber against the ids of the chart entries numbered from
            // this account through its consolidate-thru number, and sums only fromToAccountTotal,
            // even when given the year-to-date rows.
            return accountEntries.FindAll(x => coas.Exists(c => c.id == x.accountNumber && c.accountNumber >= coa.accountNumber && c.accountNumber <= coa.accountConsolidateThru)).Sum(x => x.fromToAccountTotal);
        }



        /// <summary>
        /// Walks the given chart entries, not the whole chart, so an account with no entries in its
        /// range yields 0.
        /// </summary>
        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts)
        {
            decimal total = 0.00m;

            // Every chart entry numbered from this account through its consolidate-thru number
            // adds its opening balance.
            List<ChartOfAccountsTable> chartOfAccountEntries = accounts.FindAll(x => x.accountNumber >= coa.accountNumber && x.accountNumber <= coa.accountConsolidateThru);
            foreach (ChartOfAccountsTable chartOfAccount in chartOfAccountEntries)
            {
                total += getOpeningBalancesFromMaster(chartOfAccount.id);
            }

            return total;
        }



        /// <summary>
        /// On these rows accountNumber holds the chart entry's id, which is why it is compared with
        /// coa.id rather than coa.accountNumber.
        /// </summary>
        private decimal glEntries(ChartOfAccountsTable coa, List<ReportPLTable> currentEntries)
        {
            return currentEntries.FindAll(x => x.accountNumber == coa.id).Sum(x => x.fromToAccountTotal);
        }




        /// <summary>
        /// The account's ledger rows plus its master opening balance. Beginning-inventory accounts
        /// skip the opening balance. Rounding follows the same truncation setting as the
        /// consolidated helpers.
        /// </summary>
        private decimal fromToColumn(ChartOfAccountsTable coa, List<ReportPLTable> fromToColumnEntries)
        {
            decimal amount = glEntries(coa, fromToColumnEntries);
            if (coa.accountType != (int)chartOfAccounts.inventoryBegin)
                amount += getOpeningBalancesFromMaster(coa.id);
            if (glSetUp.truncateCentsOnBalanceSheet == true)
                amount = Math.Round(amount, 0);

            return amount;
        }



        /// <summary>
        /// Identical to fromToColumn; the caller decides the period by which rows it passes in.
        /// </summary>
        private decimal ytdColumn(ChartOfAccountsTable coa, List<ReportPLTable> ytdColumnEntries)
        {
            decimal amount = glEntries(coa, ytdColumnEntries);
            if (coa.accountType != (int)chartOfAccounts.inventoryBegin)
                amount += getOpeningBalancesFromMaster(coa.id);
            if (glSetUp.truncateCentsOnBalanceSheet == true)
                amount = Math.Round(amount, 0);

            return amount;
        }



        /// <summary>
        /// Returns the share as a percentage rounded to one decimal, for example 250 of 1000 gives
        /// 25.0 and -37 of 300 gives -12.3. A zero whole returns 0 instead of dividing.
        /// </summary>
        private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            if (wholeAmount != 0.00m)
            {
                return Math.Round((accountAmount / wholeAmount) * 100, 1);
            }
            else
                return 0.00m;
        }


        /// <summary>
        /// Splits the comma-separated page-break setting and trims each piece. Every piece must
        /// parse as a number, so an empty setting or an empty piece between commas throws a
        /// FormatException.
        /// </summary>
        private List<float> GetPageBreakAcctNumbers()
        {
            List<string> listings = glSetUp.pageBreakAfterAccounts.Split(',').ToList();
            List<float> accts = new List<float>();

            foreach (string listing in listings)
            {
                float acctNum = float.Parse(listing.TrimStart().TrimEnd());
                accts.Add(acctNum);
            }


            return accts;
        }
    }
}
